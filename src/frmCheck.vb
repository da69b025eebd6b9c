' Runs a list of requirement checks on the local machine, shows each result in a grid, and then
' points a browser at the file path returned by Pc.SendXml. Load creates the Pc object first,
' because InitGrid needs it to reset and bind the Requirements list. The check button rebinds the
' grid, then walks the rows in order, calling Pc.CheckRequirement on each bound Requirement before
' SendXml runs. Cell formatting draws Status as an icon and styles Req as a link only for the
' names the click handler can map to an anchor on the compatibility page.
Imports GarriNo.Library

Public Class frmCheck

    Sub New()
        ' Call the standard constructor of the parent form.
        MyBase.New()

        InitializeComponent()

        ' Add any initialization after the Call to InitializeComponent().

    End Sub
    ''' <summary>
    ''' Set once in Load; InitGrid and the check loop both go through it, so it must exist before
    ''' either runs.
    ''' </summary>
    Private localPc As Pc

    ''' <summary>
    ''' Resets Pc through Init, rebinds the grid to its Requirements, then blocks the UI thread for
    ''' pause milliseconds. Load passes 0 and the check button passes 1000.
    ''' </summary>
    Sub InitGrid(pause As Integer)
        TabControl1.SelectedIndex = 0
        localPc.Init()
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = localPc.Requirements
        DataGridView1.MultiSelect = True

        ' Cleared so that only the row being checked shows as selected.
        DataGridView1.Rows(0).Selected = False
        DataGridView1.Refresh()
        Threading.Thread.Sleep(pause)
    End Sub

    Private Sub SendXml()
        Try
            Dim xmlFile As String = localPc.SendXml()
            WebBrowser1.Navigate(xmlFile)

        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub


    Private Sub btCheck_Click(sender As System.Object, e As System.EventArgs) Handles btCheck.Click
        Try
            InitGrid(1000)
            ' Rows are checked one at a time in grid order. Because the loop holds the UI thread,
            ' the select and refresh around each check are what show the user which requirement is
            ' running.
            For Each row As DataGridViewRow In DataGridView1.Rows
                row.Selected = True
                Dim currentReq As Requirement = CType(row.DataBoundItem, Requirement)
                localPc.CheckRequirement(currentReq)
                DataGridView1.Refresh()
                row.Selected = False
            Next
            ' Reached only after every row has been checked; an exception in any check skips it
            ' and goes to the message box.
            SendXml()
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try

    End Sub

    Private Sub frmCheck_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Text &= " " & My.Application.Info.Version.ToString
            localPc = New Pc()
            InitGrid(0)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
            ' A failure while loading closes the form, unlike a failure during a check.
            Me.Close()
        End Try
    End Sub

    Private Sub lkCopyright_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkCopyright.LinkClicked
        Process.Start("http://www.vendor.example")
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' A click on the column header's text comes with row index -1: it opens no page.
        If e.RowIndex < 0 Then Exit Sub
        Dim columnName As String = DataGridView1.Columns(e.ColumnIndex).Name
        Select Case columnName
            Case "Req"
                Dim url As String = "http://ws.product.example/compatibility.aspx"
                Dim row As Requirement = CType(DataGridView1.Rows(e.RowIndex).DataBoundItem, Requirement)
                ' Example: Name "word" upper-cases to WORD and gets #Office. A name outside the
                ' list gets #SQL only when FriendlyName starts with "Sql Server" (case-sensitive);
                ' otherwise url is emptied and nothing opens.
                Select Case row.Name.ToUpper
                    Case "OS"
                        url &= "#Windows"
                    Case "NET"
                        url &= "#Net"
                    Case "EXCEL", "WORD", "OUTLOOK"
                        url &= "#Office"
                    Case Else
                        If row.FriendlyName.StartsWith("Sql Server") Then
                            url &= "#SQL"
                        Else
                            url = String.Empty
                        End If
                End Select
                If Not String.IsNullOrEmpty(url) Then
                    WebBrowser2.Navigate(url)
                    TabControl1.SelectedIndex = 2
                End If
        End Select
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        Dim columnName As String = DataGridView1.Columns(e.ColumnIndex).Name
        Select Case columnName
            Case "Status"
                e.FormattingApplied = True
                Dim row As Requirement = CType(DataGridView1.Rows(e.RowIndex).DataBoundItem, Requirement)
                ' A Requirement with no Version shows the blank image whatever its Status;
                ' otherwise Status picks Ok or Ko.
                If Not IsNothing(row.Version) Then
                    If row.Status Then
                        e.Value = My.Resources.Ok
                    Else
                        e.Value = My.Resources.Ko
                    End If
                Else
                    e.Value = My.Resources.Space
                End If
            Case "Req"
                Dim isWebLink As Boolean = False
                e.FormattingApplied = True
                Dim row As Requirement = CType(DataGridView1.Rows(e.RowIndex).DataBoundItem, Requirement)
                ' This list must match the one in CellContentClick. Names that match get link
                ' styling; the others are drawn black and never underlined, so they don't look
                ' clickable.
                Select Case row.Name.ToUpper
                    Case "OS", "NET", "EXCEL", "WORD", "OUTLOOK"
                        isWebLink = True
                    Case Else
                        If row.FriendlyName.StartsWith("Sql Server") Then
                            isWebLink = True
                        End If
                End Select
                ' The cast assumes the Req column holds link cells.
                Dim webcell As DataGridViewLinkCell = DirectCast(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewLinkCell)
                If Not isWebLink Then
                    webcell.LinkColor = Color.Black
                    webcell.VisitedLinkColor = Color.Black
                    webcell.LinkBehavior = LinkBehavior.NeverUnderline

                End If
        End Select
    End Sub
End Class
