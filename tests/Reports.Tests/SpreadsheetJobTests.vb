Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Spreadsheet

''' <summary>
''' The Data Source menu's spreadsheet exports, saved in the folder chosen in the folder dialog.
''' </summary>
Public Class SpreadsheetJobTests

    ''' <summary>
    ''' Answers the next folder dialog with OK (on the folder set beforehand) or Cancel.
    ''' </summary>
    Private Shared Sub AnswerFolder(ByVal main As frmMain, ByVal folder As String, ByVal button As String)
        ' Pressing OK returns this path. The handler only fires from Application.Idle once a form
        ' whose type is named DialogForm is visible, so it must be registered before the click
        ' that opens the dialog.
        main.FolderBrowserDialog1.SelectedPath = folder
        ' AnswerForm removes its Idle handler on the first match, so each call answers exactly one
        ' dialog. A test that exports twice therefore calls this twice. First throws if no button
        ' carries the given text.
        AnswerForm(Function(f) f.GetType().Name = "DialogForm", Sub(f) Buttons(f).First(Function(b) b.Text = button).PerformClick())
    End Sub

    Private Shared Function Buttons(ByVal parent As System.Windows.Forms.Control) As IEnumerable(Of Button)
        ' Recurses through every child control, so a button nested inside panels is still found.
        Return parent.Controls.OfType(Of Button)().Concat(parent.Controls.Cast(Of System.Windows.Forms.Control)().SelectMany(Function(c) Buttons(c)))
    End Function

    ''' <summary>
    ''' The sheet's rows as text; numbers are marked with a leading #.
    ''' </summary>
    Private Shared Function Sheet(ByVal file As String) As String()
        ' Opened read-only. ToArray runs the query before Using closes the document.
        Using document As SpreadsheetDocument = SpreadsheetDocument.Open(file, False)
            ' Single throws unless the workbook holds exactly one worksheet.
            Dim part As WorksheetPart = document.WorkbookPart.WorksheetParts.Single()
            ' Each row becomes its cells' inner text joined by "|". A cell typed Number gets a
            ' leading "#", so "#1002" is a numeric cell while "1002" would be text. A cell with no
            ' text leaves an empty field, as in "||".
            Return part.Worksheet.Descendants(Of Row)().Select(Function(r) String.Join("|", r.Elements(Of Cell)().Select(Function(c) If(c.DataType IsNot Nothing AndAlso c.DataType.Value = CellValues.Number, "#", "") & c.InnerText))).ToArray()
        End Using
    End Function

    Private Shared Function NewFolder() As String
        ' Every call makes a fresh GUID-named folder under the temp path. The tests never delete
        ' it, and each test starts from an empty folder.
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
    End Function

    ''' <summary>
    ''' The header row as Sheet returns it: no "#" marks, because none of these cells is numeric.
    ''' </summary>
    Private Const Header As String = "CustomerNumber|CustomerName|Address1|Address2|Address3|Town|District|PostCode"

    ' Customers still waiting for a welcome letter: 1002, 1003, 1006 (signed up in November 2026),
    ' 1005, 1008 and 1009 (December). Opening the saved sheet, and so the flag update after it, is
    ' beyond Mono here, so All is checked only for what it must hold either way.
    <Fact>
    Public Sub WelcomeLettersByDateThenAllExportTheWaitingCustomers()
        ' Both exports write a file with the same name, so each needs its own folder.
        Dim byDate As String = NewFolder()
        Dim all As String = NewFolder()
        InMainWindow(Sub(main)
                         Messages(Sub()
                                      AnswerFolder(main, byDate, "OK")
                                      Choose(Of frmWelcomeLetterByDate)(main.mnuWelcomeLetterByDate, Sub(d)
                                                                                                        d.dateStartDate.Value = New Date(2026, 11, 1)
                                                                                                        d.dateEndDate.Value = New Date(2026, 11, 30)
                                                                                                    End Sub)
                                      AnswerFolder(main, all, "OK")
                                      ' Clicked directly, with no Choose, so the only dialog
                                      ' answered is the folder dialog registered just before.
                                      main.mnuWelcomeLetterAll.PerformClick()
                                  End Sub)
                     End Sub)
        Dim rows() As String = Sheet(Path.Combine(byDate, "Welcome Letter Mail Merge.xlsx"))
        Assert.Equal(Header, rows(0))
        Assert.Equal("#1002|Ben Hart|2 Mill Lane|||Northfield|North|NF1 1AB", rows(1))
        ' Compares only each data row's first field, so the export must hold exactly these three
        ' rows, in this order.
        Assert.Equal({"#1002", "#1003", "#1006"}, rows.Skip(1).Select(Function(r) r.Split("|"c)(0)))
        Dim numbers As String() = Sheet(Path.Combine(all, "Welcome Letter Mail Merge.xlsx")).Skip(1).Select(Function(r) r.Split("|"c)(0)).ToArray()
        ' Intersect keeps the export's own order and drops numbers outside the list. For example,
        ' an export of #1002, #1005, #1008, #1009 yields #1005, #1008, #1009 and passes. Any of
        ' #1001, #1004 or #1007 in the export would show up in the result and fail the check.
        Assert.Equal({"#1005", "#1008", "#1009"}, numbers.Intersect({"#1005", "#1008", "#1009", "#1001", "#1004", "#1007"}))
    End Sub

    <Fact>
    Public Sub IMailAllExportsTheRoundsFirstPickupCustomers()
        Dim folder As String = NewFolder()
        InMainWindow(Sub(main) Messages(Sub()
                                            AnswerFolder(main, folder, "OK")
                                            Choose(Of frmSchemeRounds)(main.mnuIMailAll, Sub(d)
                                                                                             d.lstSchemes.SelectedIndex = 0
                                                                                             d.lstRounds.SelectedIndex = 0
                                                                                             d.lstWhatToPrint.SelectedIndex = 3
                                                                                         End Sub)
                                        End Sub))
        ' The whole sheet must be the header plus this one row, nothing more.
        Assert.Equal({Header, "#1002|Ben Hart|2 Mill Lane|||Northfield|North|NF1 1AB"}, Sheet(Path.Combine(folder, "IMail Mail Merge.xlsx")))
    End Sub

    <Fact>
    Public Sub IMailPostalExportsTheSchemesActiveCustomers()
        Dim folder As String = NewFolder()
        InMainWindow(Sub(main) Messages(Sub()
                                            AnswerFolder(main, folder, "OK")
                                            Choose(Of frmSchemesStatus)(main.mnuIMailPostal, Sub(d)
                                                                                                 d.lstSchemes.SelectedIndex = 0
                                                                                                 d.lstWhatToPrint.SelectedIndex = 0
                                                                                             End Sub)
                                        End Sub))
        ' The first field of each data row must match these four numbers exactly and in order.
        Assert.Equal({"#1001", "#1002", "#1004", "#1009"}, Sheet(Path.Combine(folder, "IMail Postal Mail Merge.xlsx")).Skip(1).Select(Function(r) r.Split("|"c)(0)))
    End Sub

    <Fact>
    Public Sub CancelledFolderDialogWritesNothingAndReportsTheFailure()
        Dim folder As String = NewFolder()
        ' Assigned inside the main window's steps. If the window never opens, InMainWindow's own
        ' assertion fails first.
        Dim shownMessages As List(Of String) = Nothing
        InMainWindow(Sub(main)
                         shownMessages = Messages(Sub()
                                                 ' Cancelling the folder dialog must make the export
                                                 ' give up.
                                                 AnswerFolder(main, folder, "Cancel")
                                                 Choose(Of frmSchemeRounds)(main.mnuIMailAll, Sub(d)
                                                                                                  d.lstSchemes.SelectedIndex = 0
                                                                                                  d.lstRounds.SelectedIndex = 0
                                                                                                  d.lstWhatToPrint.SelectedIndex = 0
                                                                                              End Sub)
                                             End Sub)
                     End Sub)
        ' Messages collects the text of every message box closed during the steps, so exactly one
        ' box with this text may appear.
        Assert.Equal({"Failed to create IMail Mail Merge Spreadsheet."}, shownMessages)
        ' The folder was created empty, so any file here could only come from the export.
        Assert.Empty(Directory.GetFiles(folder))
    End Sub

End Class
