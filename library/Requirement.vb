''' <summary>
''' One requirement of the product and, once checked, what this computer has for it.
''' </summary>
Public Class Requirement

    Sub New(name As String, friendlyName As String, minimalVersion As String)
        Me.Name = name
        Me.FriendlyName = friendlyName
        Me.MinimalVersion = minimalVersion
    End Sub

    Public Property Name As String
    Public Property FriendlyName As String
    Public Property FriendlyVersion As String
    ''' <summary>
    ''' Nothing until the row is checked; empty when the component is not installed.
    ''' </summary>
    Public Property Version As String
    Public Property MinimalVersion As String
    Public Property Status As Boolean

End Class
