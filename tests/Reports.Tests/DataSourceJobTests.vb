''' <summary>
''' The Data Source menu's Word mail-merge data sources, written in the Reports.NET data folder.
''' </summary>
Public Class DataSourceJobTests

    ''' <summary>
    ''' Export builds its target path from this folder, and the expected export message must carry
    ''' that same full path.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Reports.NET")

    ''' <summary>
    ''' Opens the T dialog through the given menu item and lets choices fill it in. It then returns
    ''' the lines of the written file, and fails unless the only message shown was the export
    ''' notice.
    ''' </summary>
    Private Shared Function Export(Of T As Form)(ByVal item As Func(Of frmMain, MenuItem), ByVal choices As Action(Of T), ByVal file As String) As String()
        Dim shown As List(Of String) = Nothing
        Dim target As String = Path.Combine(Folder, file)
        ' Deleting the file first means the lines read back were written by this run; otherwise a
        ' file left by an earlier test could let the check pass.
        If IO.File.Exists(target) Then IO.File.Delete(target)
        InMainWindow(Sub(main) shown = Messages(Sub() Choose(Of T)(item(main), choices)))
        Assert.Equal({"Data Source has been exported to '" & target & "'"}, shown)
        Return IO.File.ReadAllLines(target)
    End Function

    <Fact>
    Public Sub LabelsDataSourceHoldsTheRoundsAddresses()
        Dim lines() As String = Export(Of frmSchemeRounds)(Function(m) m.mnuDSLabels, Sub(d)
                                                                                     d.lstSchemes.SelectedIndex = 0
                                                                                     d.lstRounds.SelectedIndex = 0
                                                                                     d.lstWhatToPrint.SelectedIndex = 0
                                                                                 End Sub, "Labels DataSource.doc")
        ' The data source is tab-delimited with eight header names, and the empty third address
        ' field shows up as two tabs side by side.
        Assert.Equal({"NUMBER" & vbTab & "NAME" & vbTab & "ADDRESS1" & vbTab & "ADDRESS2" & vbTab & "ADDRESS3" & vbTab & "TOWN" & vbTab & "DISTRICT" & vbTab & "POST_CODE",
                      "1001" & vbTab & "Alice Green" & vbTab & "1 Mill Lane" & vbTab & "Upper End" & vbTab & vbTab & "Northfield" & vbTab & "North" & vbTab & "NF1 1AA"}, lines.Take(2))
        ' After the header, the first field of each row is the customer number. What-to-print
        ' choice 0 gives 1001, 1002 and 1009, the same customers the Customers report lists for
        ' this round, without cancelled 1003.
        Assert.Equal({"1001", "1002", "1009"}, lines.Skip(1).Select(Function(l) l.Split(ControlChars.Tab)(0)))
    End Sub

    <Fact>
    Public Sub NewsDataSourceHoldsTheSchemesNewsReaders()
        Dim lines() As String = Export(Of frmSchemes)(Function(m) m.mnuDSNews, Sub(d) d.lstSchemes.SelectedIndex = 0, "News DataSource.doc")
        Assert.Equal({"NAME" & vbTab & "EMAIL_ADDRESS", "Alice Green" & vbTab & "alice@example.org", "Ben Hart" & vbTab & "ben@example.org", "Iris Owen" & vbTab & "iris@example.org"}, lines)
    End Sub

    <Fact>
    Public Sub AdvertsDataSourceHoldsTheSchemesAdvertReaders()
        Dim lines() As String = Export(Of frmSchemes)(Function(m) m.mnuDSAdverts, Sub(d) d.lstSchemes.SelectedIndex = 2, "Adverts DataSource.doc")
        Assert.Equal({"NAME" & vbTab & "EMAIL_ADDRESS", "Fred Lane" & vbTab & "fred@example.org"}, lines)
    End Sub

    <Fact>
    Public Sub SchemeWithoutCustomersLeavesTheHeaderAndOneBlankRow()
        Dim lines() As String = Export(Of frmSchemes)(Function(m) m.mnuDSAdverts, Sub(d) d.lstSchemes.SelectedIndex = 1, "Adverts DataSource.doc")
        ' A scheme with no customers still gets CreateDataSource's blank row. Two header names
        ' give New String(Tab, 2 - 1), which is a single tab.
        Assert.Equal({"NAME" & vbTab & "EMAIL_ADDRESS", vbTab}, lines)
    End Sub

    <Fact>
    Public Sub WithoutWordTheFailureIsShownAndNothingIsExported()
        Dim word As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Word.dll")
        Dim shown As List(Of String) = Nothing
        ' Moving aside the assembly that carries the Word.Application ProgId makes CreateObject
        ' fail. Finally puts it back even if the run throws, and the assertion runs only after
        ' that, so later tests still find Word.
        IO.File.Move(word, word & ".absent")
        Try
            InMainWindow(Sub(main) shown = Messages(Sub() Choose(Of frmSchemes)(main.mnuDSAdverts, Sub(d) d.lstSchemes.SelectedIndex = 2)))
        Finally
            IO.File.Move(word & ".absent", word)
        End Try
        Assert.Equal({"Cannot create ActiveX component."}, shown)
    End Sub

End Class
