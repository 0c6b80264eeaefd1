' Main reporting window: each menu handler opens a selection dialog and, on OK, asks the
' WebService object for a DataSet. It then either binds the DataSet's first table to a Crystal
' report shown in CrystalReportViewer, or exports the rows to a Word mail-merge data source or an
' .xlsx spreadsheet. The Selected*Index fields carry the user's last scheme, round, draw and
' what-to-print choices from one dialog to the next, so dialogs open pre-selected; they start at
' -1 and are written back only inside the handlers' OK branches. DataDirectory is filled in by the
' Load handler, and it must be set before any Word export, because the three Create*DataSource
' functions write their files there. Spreadsheet exports go through CreateSpreadSheet, which saves
' to a user-picked folder and then passes the file to TryToDisplayGeneratedFile; its Boolean
' result decides whether callers report failure or update welcome-letter flags.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Single data-access object shared by every handler; every report and export in this form gets
    ''' its DataSet through one of its Get_ calls, and the welcome-letter handlers also call its
    ''' Update_WelcomeLetterFlag.
    ''' </summary>
    Private WebService As New Reports.Local.Database

    ''' <summary>
    ''' Set once by the constructor, then passed to most selection dialogs and to the weekly-summary
    ''' and progress-report queries; nothing else in the form changes it.
    ''' </summary>
    Private CurrentUserID As Long

    ''' <summary>
    ''' -1 means no earlier choice. Shared by every dialog that lists schemes, so a scheme picked
    ''' for one report is pre-selected in the next; most handlers copy lstSchemes.SelectedIndex back
    ''' here after OK, while the agent and progress handlers only read it.
    ''' </summary>
    Private SelectedSchemeIndex As Long = -1
    ''' <summary>
    ''' Round list index remembered across frmSchemeRounds dialogs; only handlers using that dialog
    ''' write it back, and the postal IMail export leaves it untouched.
    ''' </summary>
    Private SelectedRoundIndex As Long = -1
    ''' <summary>
    ''' Draw list index remembered between the frmSchemeWeek dialogs used by the rounds and winners
    ''' reports.
    ''' </summary>
    Private SelectedDrawIndex As Long = -1
    ''' <summary>
    ''' Index of the last lstWhatToPrint choice, shared by the frmSchemeRounds and frmSchemesStatus
    ''' dialogs; what each index 0 to 4 means is decoded separately in each handler that reads it.
    ''' </summary>
    Private SelectedWhatToPrintIndex As Long = -1

    'Data Sources
    Private DataDirectory As String = String.Empty

    ''' <summary>
    ''' Stores the user ID that the dialogs and several queries need; this form has no parameterless
    ''' constructor, so whoever creates it must supply an ID.
    ''' </summary>
    Public Sub New(ByVal UserID As Long)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        CurrentUserID = UserID
    End Sub


    ''' <summary>
    ''' Writes one Word table row per record of the first table in SQLDataSet (CustomerName,
    ''' EmailAddress) to Adverts DataSource.doc in DataDirectory, using late-bound Word automation.
    ''' Returns True only when every row was written and the file saved; any exception is shown in a
    ''' message box and the function ends with its default False. Word is quit in Finally whether or
    ''' not the export worked. The DataSet is only read, never replaced, even though it is passed
    ''' ByRef. An empty table produces a saved file with no data written under the header.
    ''' </summary>
    Private Function CreateAdvertsDataSource(ByRef SQLDataSet As DataSet) As Boolean

        ' Declared as Object so every Word call binds late at run time; members such as Documents
        ' and MailMerge are looked up by name, so a mistyped member only fails when that line is
        ' reached.
        Dim objWord As Object = Nothing
        Dim objDocument As Object
        Dim objMailMerge As Object
        ' 1-based record counter; row 1 of the Word table holds the header, so record n goes to
        ' table row n + 1.
        Dim intDataRow As Integer = 1
        ' Same path the calling handler shows in its success message; keep the two in step if the
        ' file name changes.
        Dim strFileName As String = IO.Path.Combine(DataDirectory, "Adverts DataSource.doc")

        ' If Word cannot be started, CreateObject throws, objWord stays Nothing, and Finally skips
        ' the Quit call.
        Try
            'Configure Application
            objWord = CreateObject("Word.Application")

            'Add Document
            objDocument = objWord.Documents.Add

            'Create Data Source
            objDocument.MailMerge.CreateDataSource(Name:=strFileName, HeaderRecord:="NAME, EMAIL_ADDRESS")

            'Open Data Source
            objMailMerge = objWord.Documents.Open(strFileName)


            'Add Rows To Data Source
            For Each SQLDataRow As DataRow In SQLDataSet.Tables(0).Rows

                'Address Block
                If intDataRow > 1 Then
                    ' The code relies on the table already having one empty data row under the
                    ' header when the file is opened, so it appends a row only from the second
                    ' record on. With three records, record 1 uses row 2 as it is, and records 2
                    ' and 3 each append a row first, ending in rows 3 and 4.
                    objMailMerge.Tables.Item(1).Rows.Add()
                End If

                'Contact Detail
                objMailMerge.Tables.Item(1).Cell(intDataRow + 1, 1).Range.InsertAfter(Convert.ToString(SQLDataRow!CustomerName))
                ' InsertAfter appends to whatever text the cell holds; Convert.ToString turns
                ' DBNull into an empty string, so a null value leaves the cell blank.
                objMailMerge.Tables.Item(1).Cell(intDataRow + 1, 2).Range.InsertAfter(Convert.ToString(SQLDataRow!EmailAddress))

                intDataRow += 1
            Next


            'Close Word
            objDocument.Saved = True
            ' The scratch document from Documents.Add is marked saved and closed without saving,
            ' so Word neither prompts nor keeps it; only the opened data-source file is saved.
            objDocument.Close(False)
            ' Writes the filled table back to strFileName before that document is closed.
            objMailMerge.Save()
            objMailMerge.Close(False)


            ' Reached only if no call above threw; any failure leaves the result at its default
            ' False.
            CreateAdvertsDataSource = True
        Catch ex As Exception
            ' Only the message text is shown; the caller gets False and skips its success message.
            MessageBox.Show(ex.Message)
        Finally
            'Release Object From Memory
            If IsNothing(objWord) = False Then
                ' SaveChanges 0 quits without saving, so any document still open after a failure
                ' is discarded rather than left in a hidden Word process.
                objWord.Quit(SaveChanges:=0)
                objWord = Nothing
            End If
        End Try

    End Function
    ''' <summary>
    ''' Same steps as CreateAdvertsDataSource, but writes eight address columns per record to Labels
    ''' DataSource.doc: CustomerNumber, CustomerName, Address1 to Address3, Town, District and
    ''' PostCode, in the order of the header record. Returns True only after the file is saved; an
    ''' error is shown and yields False, and Word is quit in Finally whenever it was started.
    ''' </summary>
    Private Function CreateLabelsDataSource(ByRef SQLDataSet As DataSet) As Boolean

        Dim objWord As Object = Nothing
        Dim objDocument As Object
        Dim objMailMerge As Object
        Dim intDataRow As Integer = 1
        ' The labels handler repeats this file name in its success message.
        Dim strFileName As String = IO.Path.Combine(DataDirectory, "Labels DataSource.doc")

        Try
            'Configure Application
            objWord = CreateObject("Word.Application")

            'Add Document
            objDocument = objWord.Documents.Add

            'Create Data Source
            objDocument.MailMerge.CreateDataSource(Name:=strFileName, HeaderRecord:="NUMBER, NAME, ADDRESS1, ADDRESS2, ADDRESS3, TOWN, DISTRICT, POST_CODE")

            'Open Data Source
            objMailMerge = objWord.Documents.Open(strFileName)


            'Add Rows To Data Source
            For Each SQLDataRow As DataRow In SQLDataSet.Tables(0).Rows

                'Address Block
                If intDataRow > 1 Then
                    ' Row 2 is filled for the first record, and each later record appends a row
                    ' first, so 5 records end up in table rows 2 through 6.
                    objMailMerge.Tables.Item(1).Rows.Add()
                End If

                'Address Detail
                objMailMerge.Tables.Item(1).Cell(intDataRow + 1, 1).Range.InsertAfter(Convert.ToString(SQLDataRow!CustomerNumber))
                ' Cell column numbers must match each field's position in the HeaderRecord string;
                ' moving a field in one place but not the other puts data under the wrong merge
                ' field.
                objMailMerge.Tables.Item(1).Cell(intDataRow + 1, 2).Range.InsertAfter(Convert.ToString(SQLDataRow!CustomerName))
                objMailMerge.Tables.Item(1).Cell(intDataRow + 1, 3).Range.InsertAfter(Convert.ToString(SQLDataRow!Address1))
                objMailMerge.Tables.Item(1).Cell(intDataRow + 1, 4).Range.InsertAfter(Convert.ToString(SQLDataRow!Address2))
                objMailMerge.Tables.Item(1).Cell(intDataRow + 1, 5).Range.InsertAfter(Convert.ToString(SQLDataRow!Address3))
                objMailMerge.Tables.Item(1).Cell(intDataRow + 1, 6).Range.InsertAfter(Convert.ToString(SQLDataRow!Town))
                objMailMerge.Tables.Item(1).Cell(intDataRow + 1, 7).Range.InsertAfter(Convert.ToString(SQLDataRow!District))
                ' If the returned table lacks a column such as PostCode, this line throws, the
                ' loop ends, and the rows added so far are never saved, because Save is not
                ' reached and Word quits without saving.
                objMailMerge.Tables.Item(1).Cell(intDataRow + 1, 8).Range.InsertAfter(Convert.ToString(SQLDataRow!PostCode))

                intDataRow += 1
            Next


            'Close Word
            objDocument.Saved = True
            objDocument.Close(False)
            objMailMerge.Save()
            objMailMerge.Close(False)


            ' True tells mnuDSLabels_Click to show the file path.
            CreateLabelsDataSource = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            'Release Object From Memory
            If IsNothing(objWord) = False Then
                objWord.Quit(SaveChanges:=0)
                objWord = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same as the adverts export except for the target file, News DataSource.doc; it writes
    ''' CustomerName and EmailAddress for each record under the NAME and EMAIL_ADDRESS headers and
    ''' returns True only after the file is saved.
    ''' </summary>
    Private Function CreateNewsDataSource(ByRef SQLDataSet As DataSet) As Boolean

        Dim objWord As Object = Nothing
        Dim objDocument As Object
        Dim objMailMerge As Object
        Dim intDataRow As Integer = 1
        ' Also repeated in the success message of mnuDSNews_Click.
        Dim strFileName As String = IO.Path.Combine(DataDirectory, "News DataSource.doc")

        Try
            'Configure Application
            objWord = CreateObject("Word.Application")

            'Add Document
            objDocument = objWord.Documents.Add

            'Create Data Source
            objDocument.MailMerge.CreateDataSource(Name:=strFileName, HeaderRecord:="NAME, EMAIL_ADDRESS")

            'Open Data Source
            objMailMerge = objWord.Documents.Open(strFileName)


            'Add Rows To Data Source
            For Each SQLDataRow As DataRow In SQLDataSet.Tables(0).Rows

                'Address Block
                If intDataRow > 1 Then
                    ' Same first-row rule as the other exports: a row is appended only for the
                    ' second record onward.
                    objMailMerge.Tables.Item(1).Rows.Add()
                End If

                'Contact Detail
                objMailMerge.Tables.Item(1).Cell(intDataRow + 1, 1).Range.InsertAfter(Convert.ToString(SQLDataRow!CustomerName))
                objMailMerge.Tables.Item(1).Cell(intDataRow + 1, 2).Range.InsertAfter(Convert.ToString(SQLDataRow!EmailAddress))

                intDataRow += 1
            Next


            'Close Word
            objDocument.Saved = True
            objDocument.Close(False)
            objMailMerge.Save()
            objMailMerge.Close(False)


            ' Only set after the save and close above succeed.
            CreateNewsDataSource = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            'Release Object From Memory
            If IsNothing(objWord) = False Then
                objWord.Quit(SaveChanges:=0)
                objWord = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Copies the first table of dtData into a new one-sheet workbook: row 0 gets the column names,
    ''' and each data row follows from row 1, cell by cell in column order. The user then picks a
    ''' folder; cancelling returns False without saving. Otherwise the workbook is saved as FileName
    ''' plus .xlsx in that folder, and the result of TryToDisplayGeneratedFile becomes the return
    ''' value, so a file that was saved but cannot be opened still reports False. Exceptions from
    ''' filling or saving are not caught here and reach the caller.
    ''' </summary>
    Private Function CreateSpreadSheet(ByVal dtData As DataSet, ByVal FileName As String) As Boolean
        GemBox.Spreadsheet.SpreadsheetInfo.SetLicense("YOUR-GEMBOX-LICENSE-KEY")
        Dim objBook As New GemBox.Spreadsheet.ExcelFile
        Dim objSheet As GemBox.Spreadsheet.ExcelWorksheet = objBook.Worksheets.Add("Sheet1")

        ' row and cell are zero-based worksheet coordinates; cell goes back to 0 before each new
        ' row.
        Dim row As Integer = 0
        Dim cell As Integer = 0

        ' Header row: with three columns, their names land in cells (0,0), (0,1) and (0,2).
        For Each column As DataColumn In dtData.Tables(0).Columns
            objSheet.Cells(row, cell).Value = column.ColumnName
            cell = cell + 1
        Next

        ' Data starts one row below the headers, so table row k is written to sheet row k + 1;
        ' three records fill sheet rows 1 to 3.
        row = row + 1
        cell = 0
        For Each dbRow As DataRow In dtData.Tables(0).Rows
            For i As Integer = 0 To dtData.Tables(0).Columns.Count - 1
                ' Each value is assigned as the raw object held in the DataRow, not converted to
                ' text first.
                objSheet.Cells(row, cell).Value = dbRow(i)
                cell = cell + 1
            Next
            row = row + 1
            cell = 0
        Next
        ' FolderBrowserDialog1 is one designer component reused by every spreadsheet export; its
        ' SelectedPath stays set between calls.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' FileName comes from the callers as a fixed label such as IMail Mail Merge, so each
            ' kind of export reuses one file name per folder.
            objBook.SaveXlsx(FolderBrowserDialog1.SelectedPath & "\" & FileName & ".xlsx")
        Else
            Return False
        End If
        ' Opening the saved file decides the result: False here means the file exists but could
        ' not be launched, and callers treat that the same as a cancelled save.
        Return TryToDisplayGeneratedFile(FolderBrowserDialog1.SelectedPath & "\" & FileName & ".xlsx")
    End Function

    ''' <summary>
    ''' Thin wrapper over Environment.GetFolderPath; the Load handler uses it to find the user's
    ''' documents folder.
    ''' </summary>
    Private Function GetSystemDirectory(ByVal Folder As Environment.SpecialFolder) As String

        Return Environment.GetFolderPath(Folder)

    End Function

    ''' <summary>
    ''' Asks the shell to open fileName with its associated program. Any exception, for example when
    ''' no program is registered for the file type, is swallowed: a line goes to the console and
    ''' False is returned, so the user sees no error from this method. True means only that the
    ''' launch call did not throw.
    ''' </summary>
    Public Function TryToDisplayGeneratedFile(ByVal fileName As String) As Boolean

        Try

            Diagnostics.Process.Start(fileName)

        Catch

            Console.WriteLine(String.Concat(fileName, " created in application folder."))

            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Builds DataDirectory under the user's documents folder and makes sure the folder exists
    ''' before any Word export can use it. mnuDataSource is enabled only once the folder is known to
    ''' exist, whether it was already there or was just created; if creation cannot be confirmed, an
    ''' error is shown and the menu is left in its designer state.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set Data Source Directory
        DataDirectory = IO.Path.Combine(GetSystemDirectory(Environment.SpecialFolder.MyDocuments), "Reports.NET")

        'Create Data Directory?
        If IO.Directory.Exists(DataDirectory) = False Then

            'Yes...
            IO.Directory.CreateDirectory(DataDirectory)

            'Check Directory Exists
            If IO.Directory.Exists(DataDirectory) = False Then
                ' If CreateDirectory throws, the exception leaves Load before this check; this
                ' branch only handles a call that returned while the folder still does not exist.
                MessageBox.Show("ERROR: Unable To Create Data Directory", "Reports.NET", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                ' Enabling the data-source menu here ties the Word exports to a DataDirectory that
                ' exists.
                mnuDataSource.Enabled = True
            End If

            Exit Sub
        Else

            'No...
            mnuDataSource.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Shows frmSchemes with the remembered scheme pre-selected; on OK, fetches agent data for the
    ''' chosen scheme ID and shows it in the Agents report. Cancel leaves the viewer and
    ''' SelectedSchemeIndex untouched.
    ''' </summary>
    Private Sub mnuAgents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAgents.Click

        Dim objfrmSchemes As New frmSchemes(CurrentUserID, SelectedSchemeIndex)

        'Declarations
        Dim SQLDataSet As New DataSet
        Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' The report object is built before the dialog opens, so it exists even when the user
        ' cancels.
        CR = New Agents()

        'Show Schemes Form
        If (objfrmSchemes.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            'Get Report Data
            SQLDataSet = WebService.Get_AgentsReport_Data(CType(objfrmSchemes.lstSchemes.SelectedValue, Long))

            'Return Values
            SelectedSchemeIndex = objfrmSchemes.lstSchemes.SelectedIndex

            'Set Data Source
            CR.SetDataSource(SQLDataSet.Tables(0))

            'Display Report
            Me.CrystalReportViewer.ReportSource = CR

        End If

    End Sub

    ''' <summary>
    ''' Uses frmCanvassReportByDate to pick a canvasser and a date range, then binds the returned
    ''' rows to CanvassReportByCanvasser. This dialog reads and writes none of the remembered
    ''' indexes.
    ''' </summary>
    Private Sub mnuCanvassByCanvasser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCanvassByCanvasser.Click

        Dim objfrmCRBC As New frmCanvassReportByDate
        Dim SQLDataSet As New DataSet

        'Show Canvass Form
        If (objfrmCRBC.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            Dim CR As New CanvassReportByCanvasser

            ' Dates are sent as text built from Year, Day and Month in that order, without zero
            ' padding, so day 5 of month 3 becomes YYYY-5-3. The time part of each picker is
            ' dropped, and the canvasser's SelectedValue is passed without conversion.
            SQLDataSet = WebService.Get_CanvassReportByCanvasser(objfrmCRBC.lstCanvasser.SelectedValue, objfrmCRBC.dateStartDate.Value.Date.Year.ToString & "-" & objfrmCRBC.dateStartDate.Value.Date.Day.ToString & "-" & objfrmCRBC.dateStartDate.Value.Date.Month.ToString, objfrmCRBC.dateEndDate.Value.Date.Year.ToString & "-" & objfrmCRBC.dateEndDate.Value.Date.Day.ToString & "-" & objfrmCRBC.dateEndDate.Value.Date.Month.ToString)

            'Set Data Source
            CR.SetDataSource(SQLDataSet.Tables(0))

            'Display Report
            Me.CrystalReportViewer.ReportSource = CR

        End If

    End Sub

    ''' <summary>
    ''' Same dialog as the canvasser report, but the upper bound sent is the day after the chosen
    ''' end date, and the rows are shown in Canvass_Report_Pickup.
    ''' </summary>
    Private Sub mnuCanvassByDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCanvassByDate.Click

        Dim objfrmCRBD As New frmCanvassReportByDate
        Dim SQLDataSet As New DataSet

        'Show Canvass Form
        If (objfrmCRBD.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            Dim CR As New Canvass_Report_Pickup
            ' AddDays(1) rolls over month and year ends: an end date of day 31, month 12, year Y
            ' is sent as day 1, month 1 of Y + 1, written as (Y+1)-1-1.
            Dim DayAfterEndDate As Date = objfrmCRBD.dateEndDate.Value.Date.AddDays(1)
            SQLDataSet = WebService.Get_CanvassReportByDate(objfrmCRBD.lstCanvasser.SelectedValue, objfrmCRBD.dateStartDate.Value.Date.Year.ToString & "-" & objfrmCRBD.dateStartDate.Value.Date.Day.ToString & "-" & objfrmCRBD.dateStartDate.Value.Date.Month.ToString, DayAfterEndDate.Year.ToString & "-" & DayAfterEndDate.Day.ToString & "-" & DayAfterEndDate.Month.ToString)

            'Set Data Source
            CR.SetDataSource(SQLDataSet.Tables(0))

            'Display Report
            Me.CrystalReportViewer.ReportSource = CR

        End If
    End Sub

    ''' <summary>
    ''' Scheme-based variant: frmCanvassReportByScheme receives CurrentUserID, and the chosen
    ''' scheme's SelectedValue plus both dates, in the same Year-Day-Month text, go to
    ''' Get_CanvassReportByScheme; the end date is sent as chosen, not moved forward a day.
    ''' </summary>
    Private Sub mnuCanvassByScheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCanvassByScheme.Click

        Dim objfrmCRBS As New frmCanvassReportByScheme(CurrentUserID)
        Dim SQLDataSet As New DataSet

        'Show Canvass Form
        If (objfrmCRBS.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            Dim CR As New CanvassReportByScheme

            SQLDataSet = WebService.Get_CanvassReportByScheme(objfrmCRBS.lstScheme.SelectedValue, objfrmCRBS.dateStartDate.Value.Date.Year.ToString & "-" & objfrmCRBS.dateStartDate.Value.Date.Day.ToString & "-" & objfrmCRBS.dateStartDate.Value.Date.Month.ToString, objfrmCRBS.dateEndDate.Value.Date.Year.ToString & "-" & objfrmCRBS.dateEndDate.Value.Date.Day.ToString & "-" & objfrmCRBS.dateEndDate.Value.Date.Month.ToString)

            'Set Data Source
            CR.SetDataSource(SQLDataSet.Tables(0))

            'Display Report
            Me.CrystalReportViewer.ReportSource = CR

        End If

    End Sub


    ''' <summary>
    ''' Opens frmSchemeRounds with the remembered scheme, round and what-to-print indexes, then
    ''' picks one of three reports from lstWhatToPrint: index 3 gives the first-pickup report, 4 the
    ''' second-pickup report, and anything up to 2 the general Customers report. The three indexes
    ''' are stored back only in the branch that builds a report.
    ''' </summary>
    Private Sub mnuCustomers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomers.Click

        ' All three remembered indexes are passed so the dialog can restore the previous scheme,
        ' round and print choice.
        Dim objfrmSchemeRounds As New frmSchemeRounds(CurrentUserID, SelectedSchemeIndex, SelectedRoundIndex, SelectedWhatToPrintIndex)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Rounds Form
        If (objfrmSchemeRounds.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            'Get Report Data
            If objfrmSchemeRounds.lstWhatToPrint.SelectedIndex > 2 Then
                ' Indexes above 4 match neither inner test, so nothing is fetched, shown or
                ' remembered.
                If objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 3 Then
                    ' The first-pickup query always gets True, False as its last two flags,
                    ' whatever the dialog shows.
                    Dim CR As New Customers_First_Pickup

                    'Set First Collection Data Source
                    SQLDataSet = WebService.Get_CustomersReportFirstPickup_Data(CType(objfrmSchemeRounds.lstSchemes.SelectedValue, Long), CType(objfrmSchemeRounds.lstRounds.SelectedValue, Long), True, False)

                    'Return Values
                    SelectedSchemeIndex = objfrmSchemeRounds.lstSchemes.SelectedIndex
                    SelectedRoundIndex = objfrmSchemeRounds.lstRounds.SelectedIndex
                    SelectedWhatToPrintIndex = objfrmSchemeRounds.lstWhatToPrint.SelectedIndex

                    'Set Data Source
                    CR.SetDataSource(SQLDataSet.Tables(0))

                    'Display Report
                    Me.CrystalReportViewer.ReportSource = CR
                End If
                If objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 4 Then
                    ' Second-pickup report: same scheme and round values and the same fixed True,
                    ' False flags, but its own query.
                    Dim CR As New Customers_Second_Pickup

                    'Set Second Collection Data Source
                    SQLDataSet = WebService.Get_CustomersReportSecondPickup_Data(CType(objfrmSchemeRounds.lstSchemes.SelectedValue, Long), CType(objfrmSchemeRounds.lstRounds.SelectedValue, Long), True, False)

                    'Return Values
                    SelectedSchemeIndex = objfrmSchemeRounds.lstSchemes.SelectedIndex
                    SelectedRoundIndex = objfrmSchemeRounds.lstRounds.SelectedIndex
                    SelectedWhatToPrintIndex = objfrmSchemeRounds.lstWhatToPrint.SelectedIndex

                    'Set Data Source
                    CR.SetDataSource(SQLDataSet.Tables(0))

                    'Display Report
                    Me.CrystalReportViewer.ReportSource = CR
                End If
            Else

                ' Indexes 0, 1 and 2 land here, as does -1 when nothing is selected. Both flags
                ' come from the index: 0 gives True, False; 1 gives False, True; 2 gives True,
                ' True; -1 gives False, False.
                Dim CR As New Customers

                'Set Data Source
                SQLDataSet = WebService.Get_CustomersReport_Data(CType(objfrmSchemeRounds.lstSchemes.SelectedValue, Long), CType(objfrmSchemeRounds.lstRounds.SelectedValue, Long), IIf(objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 0 Or objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 2, True, False), IIf(objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 1 Or objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 2, True, False))

                'Return Values
                SelectedSchemeIndex = objfrmSchemeRounds.lstSchemes.SelectedIndex
                SelectedRoundIndex = objfrmSchemeRounds.lstRounds.SelectedIndex
                SelectedWhatToPrintIndex = objfrmSchemeRounds.lstWhatToPrint.SelectedIndex

                'Set Data Source
                CR.SetDataSource(SQLDataSet.Tables(0))

                'Display Report
                Me.CrystalReportViewer.ReportSource = CR
            End If
        End If

    End Sub
    ''' <summary>
    ''' Exports advert contacts for one scheme to a Word data source. The scheme index is stored
    ''' before the export runs, so it is kept even if the Word step fails; on success the file path
    ''' is shown, and after OK the dialog is closed whether or not the export worked.
    ''' </summary>
    Private Sub mnuDSAdverts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDSAdverts.Click

        'Declarations
        Dim objfrmSchemes As New frmSchemes(CurrentUserID, SelectedSchemeIndex)
        Dim SQLDataSet As New DataSet

        'Show Schemes Form
        If (objfrmSchemes.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            'Get Report Data
            SQLDataSet = WebService.Get_Adverts_Data(CType(objfrmSchemes.lstSchemes.SelectedValue, Long))

            'Return Values
            SelectedSchemeIndex = objfrmSchemes.lstSchemes.SelectedIndex

            'Create Data Source
            If (CreateAdvertsDataSource(SQLDataSet)) Then

                'Success
                MessageBox.Show("Data Source has been exported to '" & IO.Path.Combine(DataDirectory, "Adverts DataSource.doc") & "'")
            End If

            'Close Form
            objfrmSchemes.Close()
        End If
    End Sub
    ''' <summary>
    ''' Labels export: Get_LabelsReport_Data selects rows using the same flag rule as the Customers
    ''' report (index 0 or 2 sets the first flag, 1 or 2 the second), and CreateLabelsDataSource
    ''' writes them.
    ''' </summary>
    Private Sub mnuDSLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDSLabels.Click

        'Declarations
        Dim objfrmSchemeRounds As New frmSchemeRounds(CurrentUserID, SelectedSchemeIndex, SelectedRoundIndex, SelectedWhatToPrintIndex)
        Dim SQLDataSet As New DataSet

        'Show Schemes Form
        If (objfrmSchemeRounds.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' Index 3 or 4 sets neither flag here; the Customers handler sends those indexes to
            ' separate queries instead.
            SQLDataSet = WebService.Get_LabelsReport_Data(CType(objfrmSchemeRounds.lstSchemes.SelectedValue, Long), CType(objfrmSchemeRounds.lstRounds.SelectedValue, Long), IIf(objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 0 Or objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 2, True, False), IIf(objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 1 Or objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 2, True, False))

            'Return Values
            SelectedSchemeIndex = objfrmSchemeRounds.lstSchemes.SelectedIndex
            SelectedRoundIndex = objfrmSchemeRounds.lstRounds.SelectedIndex
            SelectedWhatToPrintIndex = objfrmSchemeRounds.lstWhatToPrint.SelectedIndex

            'Create Data Source
            If (CreateLabelsDataSource(SQLDataSet)) Then

                'Success
                MessageBox.Show("Data Source has been exported to '" & IO.Path.Combine(DataDirectory, "Labels DataSource.doc") & "'")
            End If

            'Close Form
            objfrmSchemeRounds.Close()
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the adverts export: the scheme is chosen in frmSchemes, rows come from Get_News_Data
    ''' and are written by CreateNewsDataSource, and the path is shown on success.
    ''' </summary>
    Private Sub mnuDSNews_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDSNews.Click

        'Declarations
        Dim objfrmSchemes As New frmSchemes(CurrentUserID, SelectedSchemeIndex)
        Dim SQLDataSet As New DataSet

        'Show Schemes Form
        If (objfrmSchemes.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            'Get Report Data
            SQLDataSet = WebService.Get_News_Data(CType(objfrmSchemes.lstSchemes.SelectedValue, Long))

            'Return Values
            SelectedSchemeIndex = objfrmSchemes.lstSchemes.SelectedIndex

            'Create Data Source
            If (CreateNewsDataSource(SQLDataSet)) Then

                'Success
                MessageBox.Show("Data Source has been exported to '" & IO.Path.Combine(DataDirectory, "News DataSource.doc") & "'")
            End If

            'Close Form
            objfrmSchemes.Close()
        End If

    End Sub

    ''' <summary>
    ''' Reuses the labels query and its flag rule; only the Crystal report, Envelopes, differs from
    ''' the label handlers.
    ''' </summary>
    Private Sub mnuEnvelopes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnvelopes.Click

        Dim objfrmSchemeRounds As New frmSchemeRounds(CurrentUserID, SelectedSchemeIndex, SelectedRoundIndex, SelectedWhatToPrintIndex)


        'Declarations
        Dim SQLDataSet As New DataSet
        Dim objMergeReport As CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' Created before the dialog opens, so it exists even when the user cancels.
        objMergeReport = New Envelopes

        'Show Rounds Form
        If (objfrmSchemeRounds.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            'Get Report Data
            SQLDataSet = WebService.Get_LabelsReport_Data(CType(objfrmSchemeRounds.lstSchemes.SelectedValue, Long), CType(objfrmSchemeRounds.lstRounds.SelectedValue, Long), IIf(objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 0 Or objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 2, True, False), IIf(objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 1 Or objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 2, True, False))

            'Return Values
            SelectedSchemeIndex = objfrmSchemeRounds.lstSchemes.SelectedIndex
            SelectedRoundIndex = objfrmSchemeRounds.lstRounds.SelectedIndex
            SelectedWhatToPrintIndex = objfrmSchemeRounds.lstWhatToPrint.SelectedIndex


            'Set Data Source 
            objMergeReport.SetDataSource(SQLDataSet.Tables(0))
            'Display Report 
            Me.CrystalReportViewer.ReportSource = objMergeReport


        End If

    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds an IMail mail-merge spreadsheet for one scheme and round. The what-to-print index is
    ''' decoded into two pickup flags and a pickup type, the indexes are remembered, and
    ''' CreateSpreadSheet saves and opens the file. Any exception, including one from the query or
    ''' the save, is shown with its full ToString text, stack trace included.
    ''' </summary>
    Private Sub mnuIMailAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIMailAll.Click
        Try
            ' Created inside Try, so even a failure while building the dialog is reported by the
            ' message box in the Catch.
            Dim objfrmschemeround As New frmSchemeRounds(CurrentUserID, SelectedSchemeIndex, SelectedRoundIndex, SelectedWhatToPrintIndex)


            'Declarations
            Dim SQLDataSet As New DataSet
            Dim firstpickup As Boolean = False
            Dim secondpickup As Boolean = False
            Dim pickuptype As Integer = 0

            'Show Rounds Form
            If (objfrmschemeround.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                'Get Report Data
                Select Case objfrmschemeround.lstWhatToPrint.SelectedIndex
                    ' Decoding table: 0 gives first only with type 0; 1 second only with type 0; 2
                    ' both with type 0; 3 first with type 1; 4 first with type 2. Any other index,
                    ' such as -1, keeps the defaults: both flags False and type 0.
                    Case 0
                        pickuptype = 0
                        firstpickup = True
                        secondpickup = False
                    Case 1
                        pickuptype = 0
                        firstpickup = False
                        secondpickup = True
                    Case 2
                        pickuptype = 0
                        firstpickup = True
                        secondpickup = True
                    Case 3
                        pickuptype = 1
                        firstpickup = True
                        secondpickup = False
                    Case 4
                        pickuptype = 2
                        firstpickup = True
                        secondpickup = False
                End Select
                ' The scheme and round SelectedValues are cast to Long; a non-numeric value throws
                ' and is reported by the Catch.
                SQLDataSet = WebService.Get_IMail_Data(CType(objfrmschemeround.lstSchemes.SelectedValue, Long), CType(objfrmschemeround.lstRounds.SelectedValue, Long), firstpickup, secondpickup, pickuptype)
                ' Indexes are stored before the spreadsheet is written, so they persist even if
                ' the folder choice is cancelled.
                SelectedSchemeIndex = objfrmschemeround.lstSchemes.SelectedIndex
                SelectedRoundIndex = objfrmschemeround.lstRounds.SelectedIndex
                SelectedWhatToPrintIndex = objfrmschemeround.lstWhatToPrint.SelectedIndex

                ' False covers both a cancelled folder choice and a saved file that could not be
                ' opened, so this message can appear after the file was written.
                If Not CreateSpreadSheet(SQLDataSet, "IMail Mail Merge") Then
                    MessageBox.Show("Failed to create IMail Mail Merge Spreadsheet.")
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Postal variant: frmSchemesStatus supplies a scheme and a what-to-print index but no round,
    ''' so SelectedRoundIndex is left alone. Flag decoding and spreadsheet output follow
    ''' mnuIMailAll_Click.
    ''' </summary>
    Private Sub mnuIMailPostal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIMailPostal.Click
        Try
            ' Built inside Try, like the all-rounds export, so any failure from here on ends in
            ' the Catch message box.
            Dim objfrmSchemeStatus As New frmSchemesStatus(CurrentUserID, SelectedSchemeIndex, SelectedWhatToPrintIndex)

            'Declarations
            Dim SQLDataSet As New DataSet
            Dim firstpickup As Boolean = False
            Dim secondpickup As Boolean = False
            Dim pickuptype As Integer = 0

            'Show Schemes Form
            If (objfrmSchemeStatus.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                'Get Report Data
                Select Case objfrmSchemeStatus.lstWhatToPrint.SelectedIndex
                    ' Same five-way mapping as the all-rounds export; change both together.
                    Case 0
                        pickuptype = 0
                        firstpickup = True
                        secondpickup = False
                    Case 1
                        pickuptype = 0
                        firstpickup = False
                        secondpickup = True
                    Case 2
                        pickuptype = 0
                        firstpickup = True
                        secondpickup = True
                    Case 3
                        pickuptype = 1
                        firstpickup = True
                        secondpickup = False
                    Case 4
                        pickuptype = 2
                        firstpickup = True
                        secondpickup = False
                End Select
                ' Only the scheme ID and the decoded flags and type are sent.
                SQLDataSet = WebService.Get_IMail_Postal_Data(CType(objfrmSchemeStatus.lstSchemes.SelectedValue, Long), firstpickup, secondpickup, pickuptype)

                SelectedSchemeIndex = objfrmSchemeStatus.lstSchemes.SelectedIndex
                SelectedWhatToPrintIndex = objfrmSchemeStatus.lstWhatToPrint.SelectedIndex

                ' Saved under its own file name, so it does not replace the all-rounds spreadsheet
                ' in the same folder.
                If Not CreateSpreadSheet(SQLDataSet, "IMail Postal Mail Merge") Then
                    MessageBox.Show("Failed to create IMail Mail Merge Spreadsheet.")
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Handler for mnuLabels2Across; it binds the labels data to a Labels3Across report object.
    ''' Data selection, the flag rule and the remembered indexes match the envelopes handler.
    ''' </summary>
    Private Sub mnuLabels2Across_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLabels2Across.Click

        Dim objfrmSchemeRounds As New frmSchemeRounds(CurrentUserID, SelectedSchemeIndex, SelectedRoundIndex, SelectedWhatToPrintIndex)

        'Declarations
        Dim SQLDataSet As New DataSet

        Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument

        CR = New Labels3Across()

        'Show Rounds Form
        If (objfrmSchemeRounds.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            'Get Report Data
            SQLDataSet = WebService.Get_LabelsReport_Data(CType(objfrmSchemeRounds.lstSchemes.SelectedValue, Long), CType(objfrmSchemeRounds.lstRounds.SelectedValue, Long), IIf(objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 0 Or objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 2, True, False), IIf(objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 1 Or objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 2, True, False))

            'Return Values
            SelectedSchemeIndex = objfrmSchemeRounds.lstSchemes.SelectedIndex
            SelectedRoundIndex = objfrmSchemeRounds.lstRounds.SelectedIndex
            SelectedWhatToPrintIndex = objfrmSchemeRounds.lstWhatToPrint.SelectedIndex


            'Set Data Source 
            CR.SetDataSource(SQLDataSet.Tables(0))
            'Display Report 
            Me.CrystalReportViewer.ReportSource = CR


        End If

    End Sub

    ''' <summary>
    ''' Handler for mnuLabels3Across; it binds the labels data to a Labels2Across report object,
    ''' with the same query, flags and remembered indexes as the other label handler.
    ''' </summary>
    Private Sub mnuLabels3Across_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLabels3Across.Click

        Dim objfrmSchemeRounds As New frmSchemeRounds(CurrentUserID, SelectedSchemeIndex, SelectedRoundIndex, SelectedWhatToPrintIndex)

        'Declarations
        Dim SQLDataSet As New DataSet

        Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument

        CR = New Labels2Across()

        'Show Rounds Form
        If (objfrmSchemeRounds.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            'Get Report Data
            SQLDataSet = WebService.Get_LabelsReport_Data(CType(objfrmSchemeRounds.lstSchemes.SelectedValue, Long), CType(objfrmSchemeRounds.lstRounds.SelectedValue, Long), IIf(objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 0 Or objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 2, True, False), IIf(objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 1 Or objfrmSchemeRounds.lstWhatToPrint.SelectedIndex = 2, True, False))

            'Return Values
            SelectedSchemeIndex = objfrmSchemeRounds.lstSchemes.SelectedIndex
            SelectedRoundIndex = objfrmSchemeRounds.lstRounds.SelectedIndex
            SelectedWhatToPrintIndex = objfrmSchemeRounds.lstWhatToPrint.SelectedIndex


            'Set Data Source 
            CR.SetDataSource(SQLDataSet.Tables(0))
            'Display Report 
            Me.CrystalReportViewer.ReportSource = CR


        End If

    End Sub

    ''' <summary>
    ''' Opens frmSchemeWeek with the remembered scheme and draw; on OK, sends the draw ID, the
    ''' scheme ID and the dialog's SelectedParentID to the rounds query and shows the Rounds report.
    ''' Both the scheme and draw indexes are stored back.
    ''' </summary>
    Private Sub mnuRounds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRounds.Click

        Dim objfrmSchemes As New frmSchemeWeek(CurrentUserID, SelectedSchemeIndex, SelectedDrawIndex)

        'Declarations
        Dim SQLDataSet As New DataSet
        Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument

        CR = New Rounds()

        'Show Rounds Form
        If (objfrmSchemes.ShowDialog() = Windows.Forms.DialogResult.OK) Then


            'Get Report Data for rounds report
            SQLDataSet = WebService.Get_RoundsReport_Data(CType(objfrmSchemes.lstDraws.SelectedValue, Long), CType(objfrmSchemes.lstSchemes.SelectedValue, Long), objfrmSchemes.SelectedParentID)
            'Return Values 

            SelectedSchemeIndex = objfrmSchemes.lstSchemes.SelectedIndex
            SelectedDrawIndex = objfrmSchemes.lstDraws.SelectedIndex

            'Set Data Source 
            CR.SetDataSource(SQLDataSet.Tables(0))

            'Display Report 
            Me.CrystalReportViewer.ReportSource = CR
        End If
    End Sub

    ''' <summary>
    ''' Maps the dialog's month and pickup names to numbers, reads the year, and requests weekly
    ''' summary rows for the chosen scheme and user. Month All and any unmatched name send -1;
    ''' pickup All sends -1, Normal 0, First 1 and Second 2.
    ''' </summary>
    Private Sub mnuWeeklySummaryReportSchemeByMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWeeklySummaryReportSchemeByMonth.Click

        'Get User Info & Schemes
        Dim objfrmSchemes As New frmWeeklySummarySchemes(CurrentUserID, SelectedSchemeIndex)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Schemes Form
        If (objfrmSchemes.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim MonthNum As Integer = -1
            Dim YearNum As Integer = -1
            ' Declared as String, so -1 and the later numbers are stored as text and turned back
            ' into a Long in the query call: First Pickup stores "1", which is sent as 1.
            Dim PickupNum As String = -1
            CR = New WeeklySummarySheet()

            ' Matching uses the exact displayed text; if SelectedItem is Nothing, ToString throws
            ' before any query runs.
            Select Case objfrmSchemes.lstMonth.SelectedItem.ToString
                Case "All"
                    MonthNum = -1
                Case "January"
                    MonthNum = 1
                Case "February"
                    MonthNum = 2
                Case "March"
                    MonthNum = 3
                Case "April"
                    MonthNum = 4
                Case "May"
                    MonthNum = 5
                Case "June"
                    MonthNum = 6
                Case "July"
                    MonthNum = 7
                Case "August"
                    MonthNum = 8
                Case "September"
                    MonthNum = 9
                Case "October"
                    MonthNum = 10
                Case "November"
                    MonthNum = 11
                Case "December"
                    MonthNum = 12
            End Select
            Select Case objfrmSchemes.lstPickup.SelectedItem.ToString
                Case "All"
                    PickupNum = -1
                Case "Normal Pickup"
                    PickupNum = 0
                Case "First Pickup"
                    PickupNum = 1
                Case "Second Pickup"
                    PickupNum = 2
            End Select
            ' The year is read from SelectedValue as text and converted to Integer; a non-numeric
            ' value throws InvalidCastException, and nothing here catches it.
            YearNum = CType(objfrmSchemes.lstYear.SelectedValue.ToString, Integer)
            ' CurrentUserID is sent along with the scheme, month, year and pickup values.
            SQLDataSet = WebService.Get_WeeklySummarySheet_Data(CType(objfrmSchemes.lstSchemes.SelectedValue, Long), MonthNum, YearNum, CType(PickupNum, Long), CurrentUserID)
            'Return Values 
            SelectedSchemeIndex = objfrmSchemes.lstSchemes.SelectedIndex

            'Set Data Source 
            CR.SetDataSource(SQLDataSet.Tables(0))
            'Display Report 
            Me.CrystalReportViewer.ReportSource = CR
        End If
    End Sub
    ''' <summary>
    ''' Like the monthly summary, but with a week number and no All month entry, so an unmatched
    ''' month keeps -1. The week comes straight from lstWeek.SelectedItem converted to Integer.
    ''' </summary>
    Private Sub mnuWeeklySummaryReportSchemeByWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWeeklySummaryReportSchemeByWeek.Click

        'Get User Info & Schemes
        Dim objfrmSchemes As New frmWeeklySummarySchemesByWeek(CurrentUserID, SelectedSchemeIndex)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Schemes Form
        If (objfrmSchemes.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim MonthNum As Integer = -1
            Dim WeekNum As Integer = -1
            Dim YearNum As Integer = -1
            Dim PickupNum As String = -1
            CR = New WeeklySummarySheetByWeek()

            Select Case objfrmSchemes.lstMonth.SelectedItem.ToString
                Case "January"
                    MonthNum = 1
                Case "February"
                    MonthNum = 2
                Case "March"
                    MonthNum = 3
                Case "April"
                    MonthNum = 4
                Case "May"
                    MonthNum = 5
                Case "June"
                    MonthNum = 6
                Case "July"
                    MonthNum = 7
                Case "August"
                    MonthNum = 8
                Case "September"
                    MonthNum = 9
                Case "October"
                    MonthNum = 10
                Case "November"
                    MonthNum = 11
                Case "December"
                    MonthNum = 12
            End Select
            ' CType converts the selected item, so a list holding the text 3 gives 3, while an
            ' empty selection (Nothing) gives 0.
            WeekNum = CType(objfrmSchemes.lstWeek.SelectedItem, Integer)
            Select Case objfrmSchemes.lstPickup.SelectedItem.ToString
                Case "All"
                    PickupNum = -1
                Case "Normal Pickup"
                    PickupNum = 0
                Case "First Pickup"
                    PickupNum = 1
                Case "Second Pickup"
                    PickupNum = 2
            End Select
            YearNum = CType(objfrmSchemes.lstYear.SelectedValue.ToString, Integer)
            ' Six arguments in order: scheme, month, week, year, pickup, user.
            SQLDataSet = WebService.Get_WeeklySummarySheet_Data_By_Week(CType(objfrmSchemes.lstSchemes.SelectedValue, Long), MonthNum, WeekNum, YearNum, CType(PickupNum, Long), CurrentUserID)
            'Return Values 
            SelectedSchemeIndex = objfrmSchemes.lstSchemes.SelectedIndex

            'Set Data Source 
            CR.SetDataSource(SQLDataSet.Tables(0))
            'Display Report 
            Me.CrystalReportViewer.ReportSource = CR
        End If
    End Sub
    ''' <summary>
    ''' Agent weekly summary: frmWeeklySummaryAgents opens with the remembered scheme index, but
    ''' this handler never writes SelectedSchemeIndex back. The agent's SelectedValue takes the
    ''' place of a scheme ID, and no user ID is sent to the query.
    ''' </summary>
    Private Sub mnuWeeklySummaryReportAgent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWeeklySummaryReportAgent.Click

        'Get User Info & Schemes
        Dim objfrmAgents As New frmWeeklySummaryAgents(CurrentUserID, SelectedSchemeIndex)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Agents Form
        If (objfrmAgents.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim MonthNum As Integer = -1
            Dim YearNum As Integer = -1
            Dim PickupNum As String = -1
            CR = New Weekly_Summary_Report_By_Agent()

            ' No All entry here: an unmatched month stays -1.
            Select Case objfrmAgents.lstMonth.SelectedItem.ToString
                Case "January"
                    MonthNum = 1
                Case "February"
                    MonthNum = 2
                Case "March"
                    MonthNum = 3
                Case "April"
                    MonthNum = 4
                Case "May"
                    MonthNum = 5
                Case "June"
                    MonthNum = 6
                Case "July"
                    MonthNum = 7
                Case "August"
                    MonthNum = 8
                Case "September"
                    MonthNum = 9
                Case "October"
                    MonthNum = 10
                Case "November"
                    MonthNum = 11
                Case "December"
                    MonthNum = 12
            End Select
            Select Case objfrmAgents.lstPickup.SelectedItem.ToString
                Case "All"
                    PickupNum = -1
                Case "Normal Pickup"
                    PickupNum = 0
                Case "First Pickup"
                    PickupNum = 1
                Case "Second Pickup"
                    PickupNum = 2
            End Select
            YearNum = CType(objfrmAgents.lstYear.SelectedValue.ToString, Integer)
            ' The pickup text is converted back to Long, as in the scheme summaries.
            SQLDataSet = WebService.Get_WeeklySummarySheet_By_Agent_Data(CType(objfrmAgents.lstAgents.SelectedValue, Long), MonthNum, YearNum, CType(PickupNum, Long))

            'Set Data Source 
            CR.SetDataSource(SQLDataSet.Tables(0))
            'Display Report 
            Me.CrystalReportViewer.ReportSource = CR
        End If
    End Sub

    ''' <summary>
    ''' Monthly summary for one scheme with only a month filter; no year, pickup or user ID is sent.
    ''' An unmatched month name stays -1, and the scheme index is stored back after the query.
    ''' </summary>
    Private Sub mnuWeeklySummaryReportSchemeSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWeeklySummaryReportSchemeSO.Click
        'Get User Info & Schemes
        Dim objfrmSchemes As New frmWeeklySummarySO(CurrentUserID, SelectedSchemeIndex)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Schemes Form
        If (objfrmSchemes.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim MonthNum As Integer = -1
            CR = New MonthlySummarySheetSO()

            Select Case objfrmSchemes.lstMonth.SelectedItem.ToString
                Case "January"
                    MonthNum = 1
                Case "February"
                    MonthNum = 2
                Case "March"
                    MonthNum = 3
                Case "April"
                    MonthNum = 4
                Case "May"
                    MonthNum = 5
                Case "June"
                    MonthNum = 6
                Case "July"
                    MonthNum = 7
                Case "August"
                    MonthNum = 8
                Case "September"
                    MonthNum = 9
                Case "October"
                    MonthNum = 10
                Case "November"
                    MonthNum = 11
                Case "December"
                    MonthNum = 12
            End Select

            SQLDataSet = WebService.Get_MonthlySummarySheetSO_Data(CType(objfrmSchemes.lstSchemes.SelectedValue, Long), MonthNum)
            'Return Values 
            SelectedSchemeIndex = objfrmSchemes.lstSchemes.SelectedIndex

            'Set Data Source 
            CR.SetDataSource(SQLDataSet.Tables(0))
            'Display Report 
            Me.CrystalReportViewer.ReportSource = CR
        End If
    End Sub
    ''' <summary>
    ''' Fetches customers who need a welcome letter with the date filter off (False and two empty
    ''' strings) and exports them to a spreadsheet. Update_WelcomeLetterFlag runs only when the
    ''' spreadsheet call returns True, so a cancelled folder choice, or a saved file that would not
    ''' open, leaves the flags as they were. An empty result shows a message and writes nothing.
    ''' </summary>
    Private Sub mnuWelcomeLetterAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWelcomeLetterAll.Click
        Dim SQLDataSet As New DataSet
        'Get updated Customers
        SQLDataSet = WebService.Get_WelcomeLetter_Data(False, "", "")
        ' Only the first table's row count is checked; zero rows skip both the spreadsheet and the
        ' flag update.
        If SQLDataSet.Tables(0).Rows.Count > 0 Then
            If CreateSpreadSheet(SQLDataSet, "Welcome Letter Mail Merge") Then
                ' Called without arguments, so the records it marks are decided by the service,
                ' not by the rows exported here.
                If Not WebService.Update_WelcomeLetterFlag() Then
                    MessageBox.Show("Failed to update customer record.")
                End If
            End If
        Else
            MessageBox.Show("No customers currently require a welcome letter.")
        End If
    End Sub
    ''' <summary>
    ''' Same export with the date filter on: the start and end dates are sent in the Year-Day-Month
    ''' text used by the canvass reports, so day 9 of month 11 becomes YYYY-9-11.
    ''' </summary>
    Private Sub mnuWelcomeLetterByDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWelcomeLetterByDate.Click
        Dim objfrmWelcomeLetter As New frmWelcomeLetterByDate
        Dim SQLDataSet As New DataSet

        'Get updated Customers
        If (objfrmWelcomeLetter.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' The end date is sent as chosen, unlike the canvass-by-date report, which moves it
            ' forward a day.
            SQLDataSet = WebService.Get_WelcomeLetter_Data(True, objfrmWelcomeLetter.dateStartDate.Value.Date.Year.ToString & "-" & objfrmWelcomeLetter.dateStartDate.Value.Date.Day.ToString & "-" & objfrmWelcomeLetter.dateStartDate.Value.Date.Month.ToString, objfrmWelcomeLetter.dateEndDate.Value.Date.Year.ToString & "-" & objfrmWelcomeLetter.dateEndDate.Value.Date.Day.ToString & "-" & objfrmWelcomeLetter.dateEndDate.Value.Date.Month.ToString)

            'Check For Updated Customer
            If SQLDataSet.Tables(0).Rows.Count > 0 Then

                If CreateSpreadSheet(SQLDataSet, "Welcome Letter Mail Merge") Then
                    ' Same rule as the unfiltered export: flags are updated only after
                    ' CreateSpreadSheet returns True.
                    If Not WebService.Update_WelcomeLetterFlag() Then
                        MessageBox.Show("Failed to update customer record.")
                    End If
                End If
            Else
                MessageBox.Show("No customers currently require a welcome letter.")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Uses frmSchemeWeek like the rounds report, but sends only the draw ID; both indexes are
    ''' still stored, so the scheme choice carries over to the next dialog.
    ''' </summary>
    Private Sub mnuWinners_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWinners.Click

        Dim objfrmSchemes As New frmSchemeWeek(CurrentUserID, SelectedSchemeIndex, SelectedDrawIndex)

        'Declarations
        Dim SQLDataSet As New DataSet
        Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument

        CR = New Winners()

        'Show Schemes Form
        If (objfrmSchemes.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            'Get Report Data
            SQLDataSet = WebService.Get_WinnersReport_Data(CType(objfrmSchemes.lstDraws.SelectedValue, Long))

            'Return Values 

            SelectedSchemeIndex = objfrmSchemes.lstSchemes.SelectedIndex
            SelectedDrawIndex = objfrmSchemes.lstDraws.SelectedIndex

            'Set Data Source 
            CR.SetDataSource(SQLDataSet.Tables(0))
            'Display Report 
            Me.CrystalReportViewer.ReportSource = CR
        End If
    End Sub

    'Progress reports
    Private Sub mnuProgressReportCompanyTotalsAllPickup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgressReportCompanyTotalsAllPickup.Click

        'Get User Info
        Dim objfrmMonthlyProgressReport As New frmMonthlyProgressReport(CurrentUserID, SelectedSchemeIndex)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Form
        If (objfrmMonthlyProgressReport.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' Company totals for one month: the month name is mapped to 1 through 12 (an unmatched
            ' name keeps -1), the year is read from lstYear, and an empty PickupStr is sent with
            ' the user ID. The Normal, First, Second and First And Second handlers differ from
            ' this one only in the PickupStr text. SelectedSchemeIndex pre-selects the dialog but
            ' is not updated.
            Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim MonthNum As Integer = -1
            Dim YearNum As Integer = -1
            Dim PickupStr As String = ""
            CR = New MonthlyProgressReportByMonth()

            'Get Report Data
            Select Case objfrmMonthlyProgressReport.lstMonth.SelectedItem.ToString
                Case "January"
                    MonthNum = 1
                Case "February"
                    MonthNum = 2
                Case "March"
                    MonthNum = 3
                Case "April"
                    MonthNum = 4
                Case "May"
                    MonthNum = 5
                Case "June"
                    MonthNum = 6
                Case "July"
                    MonthNum = 7
                Case "August"
                    MonthNum = 8
                Case "September"
                    MonthNum = 9
                Case "October"
                    MonthNum = 10
                Case "November"
                    MonthNum = 11
                Case "December"
                    MonthNum = 12
            End Select


            ' A non-numeric year throws InvalidCastException, which is not caught here.
            YearNum = CType(objfrmMonthlyProgressReport.lstYear.SelectedValue.ToString, Integer)
            SQLDataSet = WebService.Get_MonthlyProgressReport_Data(MonthNum, YearNum, CurrentUserID, PickupStr)

            'Set Data Source
            CR.SetDataSource(SQLDataSet.Tables(0))
            'Display Report 
            Me.CrystalReportViewer.ReportSource = CR


        End If
    End Sub
    ''' <summary>
    ''' Company totals filtered by the text Normal; otherwise identical to the all-pickup handler,
    ''' so a change to the month mapping has to be made in all five copies.
    ''' </summary>
    Private Sub mnuProgressReportCompanyTotalsNormalPickup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgressReportCompanyTotalsNormalPickup.Click

        'Get User Info
        Dim objfrmMonthlyProgressReport As New frmMonthlyProgressReport(CurrentUserID, SelectedSchemeIndex)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Form
        If (objfrmMonthlyProgressReport.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim MonthNum As Integer = -1
            Dim YearNum As Integer = -1
            Dim PickupStr As String = "Normal"
            CR = New MonthlyProgressReportByMonth()

            'Get Report Data
            Select Case objfrmMonthlyProgressReport.lstMonth.SelectedItem.ToString
                Case "January"
                    MonthNum = 1
                Case "February"
                    MonthNum = 2
                Case "March"
                    MonthNum = 3
                Case "April"
                    MonthNum = 4
                Case "May"
                    MonthNum = 5
                Case "June"
                    MonthNum = 6
                Case "July"
                    MonthNum = 7
                Case "August"
                    MonthNum = 8
                Case "September"
                    MonthNum = 9
                Case "October"
                    MonthNum = 10
                Case "November"
                    MonthNum = 11
                Case "December"
                    MonthNum = 12
            End Select

            YearNum = CType(objfrmMonthlyProgressReport.lstYear.SelectedValue.ToString, Integer)
            SQLDataSet = WebService.Get_MonthlyProgressReport_Data(MonthNum, YearNum, CurrentUserID, PickupStr)

            'Set Data Source
            CR.SetDataSource(SQLDataSet.Tables(0))
            'Display Report 
            Me.CrystalReportViewer.ReportSource = CR


        End If
    End Sub
    ''' <summary>
    ''' Sends First as the pickup text; every other step matches the all-pickup company totals.
    ''' </summary>
    Private Sub mnuProgressReportCompanyTotalsFirstPickup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgressReportCompanyTotalsFirstPickup.Click

        'Get User Info
        Dim objfrmMonthlyProgressReport As New frmMonthlyProgressReport(CurrentUserID, SelectedSchemeIndex)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Form
        If (objfrmMonthlyProgressReport.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim MonthNum As Integer = -1
            Dim YearNum As Integer = -1
            Dim PickupStr As String = "First"
            CR = New MonthlyProgressReportByMonth()

            'Get Report Data
            Select Case objfrmMonthlyProgressReport.lstMonth.SelectedItem.ToString
                Case "January"
                    MonthNum = 1
                Case "February"
                    MonthNum = 2
                Case "March"
                    MonthNum = 3
                Case "April"
                    MonthNum = 4
                Case "May"
                    MonthNum = 5
                Case "June"
                    MonthNum = 6
                Case "July"
                    MonthNum = 7
                Case "August"
                    MonthNum = 8
                Case "September"
                    MonthNum = 9
                Case "October"
                    MonthNum = 10
                Case "November"
                    MonthNum = 11
                Case "December"
                    MonthNum = 12
            End Select

            YearNum = CType(objfrmMonthlyProgressReport.lstYear.SelectedValue.ToString, Integer)
            SQLDataSet = WebService.Get_MonthlyProgressReport_Data(MonthNum, YearNum, CurrentUserID, PickupStr)

            'Set Data Source
            CR.SetDataSource(SQLDataSet.Tables(0))
            'Display Report 
            Me.CrystalReportViewer.ReportSource = CR


        End If
    End Sub
    ''' <summary>
    ''' Sends Second as the pickup text, with the same month and year handling.
    ''' </summary>
    Private Sub mnuProgressReportCompanyTotalsSecondPickup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgressReportCompanyTotalsSecondPickup.Click

        'Get User Info
        Dim objfrmMonthlyProgressReport As New frmMonthlyProgressReport(CurrentUserID, SelectedSchemeIndex)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Form
        If (objfrmMonthlyProgressReport.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim MonthNum As Integer = -1
            Dim YearNum As Integer = -1
            Dim PickupStr As String = "Second"
            CR = New MonthlyProgressReportByMonth()

            'Get Report Data
            Select Case objfrmMonthlyProgressReport.lstMonth.SelectedItem.ToString
                Case "January"
                    MonthNum = 1
                Case "February"
                    MonthNum = 2
                Case "March"
                    MonthNum = 3
                Case "April"
                    MonthNum = 4
                Case "May"
                    MonthNum = 5
                Case "June"
                    MonthNum = 6
                Case "July"
                    MonthNum = 7
                Case "August"
                    MonthNum = 8
                Case "September"
                    MonthNum = 9
                Case "October"
                    MonthNum = 10
                Case "November"
                    MonthNum = 11
                Case "December"
                    MonthNum = 12
            End Select

            YearNum = CType(objfrmMonthlyProgressReport.lstYear.SelectedValue.ToString, Integer)
            SQLDataSet = WebService.Get_MonthlyProgressReport_Data(MonthNum, YearNum, CurrentUserID, PickupStr)

            'Set Data Source
            CR.SetDataSource(SQLDataSet.Tables(0))
            'Display Report 
            Me.CrystalReportViewer.ReportSource = CR


        End If
    End Sub

    ''' <summary>
    ''' Sends the combined text First And Second; its exact spelling and spacing reach the service
    ''' unchanged.
    ''' </summary>
    Private Sub mnuProgressReportCompanyTotalsFirstSecondPickup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgressReportCompanyTotalsFirstSecondPickup.Click

        'Get User Info
        Dim objfrmMonthlyProgressReport As New frmMonthlyProgressReport(CurrentUserID, SelectedSchemeIndex)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Form
        If (objfrmMonthlyProgressReport.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim CR As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim MonthNum As Integer = -1
            Dim YearNum As Integer = -1
            Dim PickupStr As String = "First And Second"
            CR = New MonthlyProgressReportByMonth()

            'Get Report Data
            Select Case objfrmMonthlyProgressReport.lstMonth.SelectedItem.ToString
                Case "January"
                    MonthNum = 1
                Case "February"
                    MonthNum = 2
                Case "March"
                    MonthNum = 3
                Case "April"
                    MonthNum = 4
                Case "May"
                    MonthNum = 5
                Case "June"
                    MonthNum = 6
                Case "July"
                    MonthNum = 7
                Case "August"
                    MonthNum = 8
                Case "September"
                    MonthNum = 9
                Case "October"
                    MonthNum = 10
                Case "November"
                    MonthNum = 11
                Case "December"
                    MonthNum = 12
            End Select

            YearNum = CType(objfrmMonthlyProgressReport.lstYear.SelectedValue.ToString, Integer)
            SQLDataSet = WebService.Get_MonthlyProgressReport_Data(MonthNum, YearNum, CurrentUserID, PickupStr)

            'Set Data Source
            CR.SetDataSource(SQLDataSet.Tables(0))
            'Display Report 
            Me.CrystalReportViewer.ReportSource = CR


        End If
    End Sub

    ''' <summary>
    ''' Year-start progress report: the year and scheme come from frmMonthlyProgressReportStartYear,
    ''' the same query runs in either case, and the scheme value picks the layout. SchemeNum -1
    ''' binds to MonthlyProgressReportStartYear, and any other value to the by-scheme report. Both
    ''' report objects are created, though only one is used.
    ''' </summary>
    Private Sub mnuProgressReportMonthlyProgressAllPickup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgressReportMonthlyProgressAllPickup.Click
        Dim objfrmSchemes As New frmMonthlyProgressReportStartYear(CurrentUserID)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Form
        If (objfrmSchemes.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim CR As New MonthlyProgressReportStartYear
            Dim CR2 As New MonthlyProgressReportStartYearByScheme
            Dim YearNum As Integer = -1
            Dim PickupStr As String = ""
            Dim SchemeNum As Integer = -1

            'Get Report Data

            YearNum = CType(objfrmSchemes.lstYear.SelectedValue.ToString, Integer)
            ' The scheme's SelectedValue is read as text and converted, so the list entry for the
            ' company-wide choice must carry the value -1 to reach the first branch.
            SchemeNum = CType(objfrmSchemes.lstSchemes.SelectedValue.ToString, Integer)
            ' The user ID and pickup text are sent along with the year and scheme.
            SQLDataSet = WebService.Get_MonthlyProgressReportStartYear_Data(YearNum, CurrentUserID, PickupStr, SchemeNum)

            ' For example, SchemeNum 7 skips this branch and shows the same rows in the by-scheme
            ' layout.
            If SchemeNum = -1 Then
                CR.SetDataSource(SQLDataSet.Tables(0))
                'Display Report 
                Me.CrystalReportViewer.ReportSource = CR
            Else
                CR2.SetDataSource(SQLDataSet.Tables(0))
                Me.CrystalReportViewer.ReportSource = CR2
            End If

        End If
    End Sub

    ''' <summary>
    ''' Normal-pickup variant of the year-start report, with the same scheme-based choice of layout.
    ''' </summary>
    Private Sub mnuProgressReportMonthlyProgressNormalPickup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgressReportMonthlyProgressNormalPickup.Click
        Dim objfrmSchemes As New frmMonthlyProgressReportStartYear(CurrentUserID)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Form
        If (objfrmSchemes.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim CR As New MonthlyProgressReportStartYear
            Dim CR2 As New MonthlyProgressReportStartYearByScheme
            Dim YearNum As Integer = -1
            Dim PickupStr As String = "Normal"
            Dim SchemeNum As Integer = -1

            'Get Report Data
            YearNum = CType(objfrmSchemes.lstYear.SelectedValue.ToString, Integer)
            SchemeNum = CType(objfrmSchemes.lstSchemes.SelectedValue.ToString, Integer)
            SQLDataSet = WebService.Get_MonthlyProgressReportStartYear_Data(YearNum, CurrentUserID, PickupStr, SchemeNum)
            If SchemeNum = -1 Then
                CR.SetDataSource(SQLDataSet.Tables(0))
                'Display Report 
                Me.CrystalReportViewer.ReportSource = CR
            Else
                CR2.SetDataSource(SQLDataSet.Tables(0))
                Me.CrystalReportViewer.ReportSource = CR2
            End If


        End If
    End Sub
    ''' <summary>
    ''' First-pickup variant; identical apart from PickupStr.
    ''' </summary>
    Private Sub mnuProgressReportMonthlyProgressFirstPickup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgressReportMonthlyProgressFirstPickup.Click
        Dim objfrmSchemes As New frmMonthlyProgressReportStartYear(CurrentUserID)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Form
        If (objfrmSchemes.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim CR As New MonthlyProgressReportStartYear
            Dim CR2 As New MonthlyProgressReportStartYearByScheme
            Dim YearNum As Integer = -1
            Dim PickupStr As String = "First"
            Dim SchemeNum As Integer = -1

            'Get Report Data

            YearNum = CType(objfrmSchemes.lstYear.SelectedValue.ToString, Integer)
            SchemeNum = CType(objfrmSchemes.lstSchemes.SelectedValue.ToString, Integer)
            SQLDataSet = WebService.Get_MonthlyProgressReportStartYear_Data(YearNum, CurrentUserID, PickupStr, SchemeNum)

            If SchemeNum = -1 Then
                CR.SetDataSource(SQLDataSet.Tables(0))
                'Display Report 
                Me.CrystalReportViewer.ReportSource = CR
            Else
                CR2.SetDataSource(SQLDataSet.Tables(0))
                Me.CrystalReportViewer.ReportSource = CR2
            End If

        End If
    End Sub
    ''' <summary>
    ''' Second-pickup variant; only PickupStr differs from the all-pickup handler.
    ''' </summary>
    Private Sub mnuProgressReportMonthlyProgressSecondPickup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgressReportMonthlyProgressSecondPickup.Click
        Dim objfrmSchemes As New frmMonthlyProgressReportStartYear(CurrentUserID)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Form
        If (objfrmSchemes.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim CR As New MonthlyProgressReportStartYear
            Dim CR2 As New MonthlyProgressReportStartYearByScheme
            Dim YearNum As Integer = -1
            Dim PickupStr As String = "Second"
            Dim SchemeNum As Integer = -1

            'Get Report Data

            YearNum = CType(objfrmSchemes.lstYear.SelectedValue.ToString, Integer)
            SchemeNum = CType(objfrmSchemes.lstSchemes.SelectedValue.ToString, Integer)
            SQLDataSet = WebService.Get_MonthlyProgressReportStartYear_Data(YearNum, CurrentUserID, PickupStr, SchemeNum)

            If SchemeNum = -1 Then
                CR.SetDataSource(SQLDataSet.Tables(0))
                'Display Report 
                Me.CrystalReportViewer.ReportSource = CR
            Else
                CR2.SetDataSource(SQLDataSet.Tables(0))
                Me.CrystalReportViewer.ReportSource = CR2

            End If
        End If
    End Sub
    ''' <summary>
    ''' Combined First And Second variant; the choice of layout still depends only on SchemeNum.
    ''' </summary>
    Private Sub mnuProgressReportMonthlyProgressFirstSecondPickup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgressReportMonthlyProgressFirstSecondPickup.Click
        Dim objfrmSchemes As New frmMonthlyProgressReportStartYear(CurrentUserID)

        'Declarations
        Dim SQLDataSet As New DataSet

        'Show Form
        If (objfrmSchemes.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim CR As New MonthlyProgressReportStartYear
            Dim CR2 As New MonthlyProgressReportStartYearByScheme
            Dim YearNum As Integer = -1
            Dim PickupStr As String = "First And Second"
            Dim SchemeNum As Integer = -1

            'Get Report Data
            YearNum = CType(objfrmSchemes.lstYear.SelectedValue.ToString, Integer)
            SchemeNum = CType(objfrmSchemes.lstSchemes.SelectedValue.ToString, Integer)
            SQLDataSet = WebService.Get_MonthlyProgressReportStartYear_Data(YearNum, CurrentUserID, PickupStr, SchemeNum)
            If SchemeNum = -1 Then
                CR.SetDataSource(SQLDataSet.Tables(0))
                'Display Report 
                Me.CrystalReportViewer.ReportSource = CR
            Else
                CR2.SetDataSource(SQLDataSet.Tables(0))
                Me.CrystalReportViewer.ReportSource = CR2

            End If

        End If
    End Sub

End Class
