' Each test seeds the registry keys it needs (Mono keeps them in files) and Dispose deletes them.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets its own instance and form, and Dispose removes every registry key a test may
''' seed. Tests that expect a component to be missing rely on that cleanup and on tests running one
''' at a time.
''' </summary>
Public Class CheckTests
    Implements IDisposable

    Private ReadOnly Form As New frmCheck()
    ''' <summary>
    ''' Same temporary path and file name that Pc.SendXml writes, so the check test can read the
    ''' report back.
    ''' </summary>
    Private ReadOnly ReportFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "GarriNoReport.xml")

    Sub New()
        Form.Show()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        For Each program As String In {"Excel", "Word", "Outlook"}
            ' Passing False means a missing key raises no error, so cleanup works whichever keys
            ' the test seeded.
            Registry.ClassesRoot.DeleteSubKeyTree(program & ".Application", False)
        Next
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Microsoft\Microsoft SQL Server", False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Microsoft\Internet Explorer", False)
    End Sub

    ''' <summary>
    ''' Checks only the named row. Single throws if the name is absent or repeated.
    ''' </summary>
    Private Function Checked(pc As Pc, name As String) As Requirement
        Dim req As Requirement = pc.Requirements.Single(Function(r) r.Name = name)
        pc.CheckRequirement(req)
        Return req
    End Function

    ''' <summary>
    ''' Compares a single pixel at (8, 8) instead of whole bitmaps, so each image must be at least 9
    ''' by 9 pixels.
    ''' </summary>
    Private Shared Function CenterOf(image As Object) As Color
        Return CType(image, Bitmap).GetPixel(8, 8)
    End Function

    <Fact>
    Sub LoadListsEveryRequirementUnchecked()
        Assert.EndsWith(" " & GetType(frmCheck).Assembly.GetName().Version.ToString, Form.Text)
        Assert.True(Form.DataGridView1.Rows.Count > 5)
        For Each row As DataGridViewRow In Form.DataGridView1.Rows
            Assert.Null(CType(row.DataBoundItem, Requirement).Version)
            Assert.NotEmpty(row.Cells("MinimalVersion").FormattedValue)
            ' Before any check, every row must show the Space image.
            Assert.Equal(CenterOf(Client.My.Resources.Space), CenterOf(row.Cells("Status").FormattedValue))
        Next
    End Sub

    <Fact>
    Sub CheckMarksEachRowOkOrKoAndWritesTheReport()
        ' Excel 15 meets minimum 12 and Word 11 does not. Outlook, SQL Server and Internet
        ' Explorer are left unseeded, so those rows are Ko.
        Registry.SetValue("HKEY_CLASSES_ROOT\Excel.Application\CurVer", "", "Excel.Application.15")
        Registry.SetValue("HKEY_CLASSES_ROOT\Word.Application\CurVer", "", "Word.Application.11")
        IO.File.Delete(ReportFile)
        ' Kept so the test can prove that clicking Check rebinds the grid to a new list.
        Dim unchecked As Object = Form.DataGridView1.DataSource

        Form.btCheck.PerformClick()

        Assert.NotSame(unchecked, Form.DataGridView1.DataSource)
        Dim report As XElement = XElement.Load(ReportFile)
        For Each row As DataGridViewRow In Form.DataGridView1.Rows
            Dim req As Requirement = row.DataBoundItem
            Dim expected As Boolean = req.Name = "EXCEL" OrElse req.Name = "NET"
            Assert.Equal(expected, req.Status)
            Assert.NotEmpty(row.Cells("FriendlyVersion").FormattedValue)
            Assert.Equal(CenterOf(If(expected, Client.My.Resources.Ok, Client.My.Resources.Ko)), CenterOf(row.Cells("Status").FormattedValue))
            Assert.Equal(If(expected, "Ok", "Ko"), report.Elements.Single(Function(x) x.@Name = req.Name).@Status)
        Next
        ' The version is the ProgID's text after its last dot, so "Excel.Application.15" gives
        ' "15".
        Assert.Equal("15", report.Elements.Single(Function(x) x.@Name = "EXCEL").@Version)
    End Sub

    <Fact>
    Sub RequirementClickOpensInfoOnlyForLinkRows()
        ' OnCellContentClick is protected, so reflection is used to raise CellContentClick the way
        ' a real click would.
        Dim contentClick As Reflection.MethodInfo = GetType(DataGridView).GetMethod("OnCellContentClick",
            Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each row As DataGridViewRow In Form.DataGridView1.Rows
            Dim isLink As Boolean = CType(row.DataBoundItem, Requirement).Name <> "IE"
            ' Resets the tab before each row, so each row's outcome is judged on its own.
            Form.TabControl1.SelectedIndex = 0
            contentClick.Invoke(Form.DataGridView1, {New DataGridViewCellEventArgs(0, row.Index)})
            Dim cell As DataGridViewLinkCell = row.Cells("Req")
            Assert.NotNull(cell.FormattedValue) ' reading it runs CellFormatting, which colours the link
            ' A link row switches to tab 2. The Internet Explorer row leaves the tab at 0.
            Assert.Equal(If(isLink, 2, 0), Form.TabControl1.SelectedIndex)
            Assert.Equal(isLink, cell.LinkColor <> Color.Black)
        Next
        Form.TabControl1.SelectedIndex = 0
        ' Mono raises no content click for a header, which Windows does with row index -1: call the handler.
        GetType(frmCheck).GetMethod("DataGridView1_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, {Form.DataGridView1, New DataGridViewCellEventArgs(0, -1)})
        Assert.Equal(0, Form.TabControl1.SelectedIndex)
    End Sub

    <Fact>
    Sub VersionsCompareAsNumbersPartByPart()
        ' Excel 12 equals minimum 12: every part matches, so IsAtLeast returns True. Word 9 is
        ' below 12. Internet Explorer's svcVersion 11 beats 8.
        Registry.SetValue("HKEY_CLASSES_ROOT\Excel.Application\CurVer", "", "Excel.Application.12")
        Registry.SetValue("HKEY_CLASSES_ROOT\Word.Application\CurVer", "", "Word.Application.9")
        Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Internet Explorer", "svcVersion", "11.0.9600.17843")
        Dim sql As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Microsoft SQL Server\"
        ' Two instances are registered. 10 beats 9 on the first part, so 10.0.1600.22 is kept,
        ' even though comparing as text would rank "9" above "10". Against minimum 10.0, the third
        ' part 1600 beats the missing part, which counts as 0.
        Registry.SetValue(sql & "Instance Names\SQL", "OLD", "MSSQL9.OLD")
        Registry.SetValue(sql & "MSSQL9.OLD\Setup", "Version", "9.00.5000.00")
        Registry.SetValue(sql & "Instance Names\SQL", "SQLEXPRESS", "MSSQL10.SQLEXPRESS")
        Registry.SetValue(sql & "MSSQL10.SQLEXPRESS\Setup", "Version", "10.0.1600.22")
        Dim pc As New Pc()
        pc.Init()

        Assert.True(Checked(pc, "EXCEL").Status)
        Assert.False(Checked(pc, "WORD").Status)
        Assert.True(Checked(pc, "IE").Status)
        Dim sqlServer As Requirement = Checked(pc, "SQL")
        Assert.Equal("10.0.1600.22", sqlServer.Version)
        Assert.True(sqlServer.Status)
    End Sub

    <Fact>
    Sub MissingComponentAndOtherPlatformAreCheckedAndFail()
        Dim pc As New Pc()
        pc.Init()
        ' None of these is seeded, so found stays Nothing and Version becomes empty rather than
        ' Nothing. The OS row always finds a version, so its FriendlyVersion is not tested.
        For Each name As String In {"OS", "OUTLOOK", "SQL", "IE"}
            Dim req As Requirement = Checked(pc, name)
            Assert.NotNull(req.Version)
            Assert.False(req.Status)
            If name <> "OS" Then Assert.Equal("Not installed", req.FriendlyVersion)
        Next
    End Sub

End Class
