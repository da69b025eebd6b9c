''' <summary>
''' This computer, and the requirements of the product that it is checked against.
''' </summary>
Public Class Pc

    Private Const SqlServerKey As String = "SOFTWARE\Microsoft\Microsoft SQL Server"

    Public Property Requirements As List(Of Requirement)

    ''' <summary>
    ''' Builds the list afresh, every row unchecked. The minimal versions are those of the 2014 product.
    ''' </summary>
    Sub Init()
        Requirements = New List(Of Requirement) From {
            New Requirement("OS", "Windows", "6.1"),
            New Requirement("NET", ".NET Framework", "4.0.30319"),
            New Requirement("EXCEL", "Microsoft Excel", "12"),
            New Requirement("WORD", "Microsoft Word", "12"),
            New Requirement("OUTLOOK", "Microsoft Outlook", "12"),
            New Requirement("SQL", "Sql Server", "10.0"),
            New Requirement("IE", "Internet Explorer", "8.0")}
    End Sub

    ''' <summary>
    ''' Finds what this computer has for the row and sets its FriendlyVersion, Version and Status.
    ''' </summary>
    Sub CheckRequirement(req As Requirement)
        Dim found As String = Nothing
        Dim friendly As String = Nothing
        Select Case req.Name
            Case "OS"
                found = Environment.OSVersion.Version.ToString
                friendly = Environment.OSVersion.VersionString
            Case "NET"
                found = Environment.Version.ToString
                friendly = Runtime.InteropServices.RuntimeInformation.FrameworkDescription
            Case "EXCEL", "WORD", "OUTLOOK"
                ' The current version's ProgID, such as Excel.Application.15
                friendly = Registry.GetValue("HKEY_CLASSES_ROOT\" & req.Name & ".Application\CurVer", "", Nothing)
                If friendly IsNot Nothing Then found = friendly.Substring(friendly.LastIndexOf("."c) + 1)
            Case "SQL"
                ' Each instance names its key, whose Setup holds the version; the newest counts.
                Dim instances As RegistryKey = Registry.LocalMachine.OpenSubKey(SqlServerKey & "\Instance Names\SQL")
                If instances IsNot Nothing Then
                    For Each instance As String In instances.GetValueNames()
                        Dim setup As String = "HKEY_LOCAL_MACHINE\" & SqlServerKey & "\" & instances.GetValue(instance) & "\Setup"
                        Dim version As String = Registry.GetValue(setup, "Version", Nothing)
                        If version IsNot Nothing AndAlso (found Is Nothing OrElse IsAtLeast(version, found)) Then
                            found = version
                            friendly = instance & " " & Registry.GetValue(setup, "Edition", "")
                        End If
                    Next
                End If
            Case "IE"
                Dim key As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Internet Explorer"
                ' From Internet Explorer 10 on, Version stays 9.x and svcVersion holds the real one.
                found = Registry.GetValue(key, "svcVersion", Registry.GetValue(key, "Version", Nothing))
                friendly = "Internet Explorer " & found
        End Select
        req.Version = If(found, String.Empty)
        req.FriendlyVersion = If(found Is Nothing, "Not installed", friendly)
        req.Status = found IsNot Nothing AndAlso IsAtLeast(found, req.MinimalVersion)
        If req.Name = "OS" AndAlso Environment.OSVersion.Platform <> PlatformID.Win32NT Then req.Status = False
    End Sub

    ''' <summary>
    ''' Compares dotted version numbers part by part as numbers; a missing part counts as 0.
    ''' </summary>
    Private Shared Function IsAtLeast(version As String, minimal As String) As Boolean
        Dim parts As String() = version.Split("."c)
        Dim minimalParts As String() = minimal.Split("."c)
        For i As Integer = 0 To Math.Max(parts.Length, minimalParts.Length) - 1
            Dim part As Long = If(i < parts.Length, CLng(Val(parts(i))), 0)
            Dim minimalPart As Long = If(i < minimalParts.Length, CLng(Val(minimalParts(i))), 0)
            If part <> minimalPart Then Return part > minimalPart
        Next
        Return True
    End Function

    ''' <summary>
    ''' Writes every row with its results to an XML report and returns the report's path.
    ''' </summary>
    Function SendXml() As String
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "GarriNoReport.xml")
        Dim report As XElement =
            <Report Computer=<%= Environment.MachineName %> Date=<%= DateTime.Now.ToString("s") %>>
                <%= From req In Requirements Select
                    <Requirement Name=<%= req.Name %> FriendlyName=<%= req.FriendlyName %>
                        FriendlyVersion=<%= req.FriendlyVersion %> Version=<%= req.Version %>
                        MinimalVersion=<%= req.MinimalVersion %> Status=<%= If(req.Status, "Ok", "Ko") %>/> %>
            </Report>
        report.Save(file)
        Return file
    End Function

End Class
