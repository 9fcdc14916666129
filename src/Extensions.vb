''' <summary>
''' Matches IconAlts entries by icon value: FindBaseIcon compares an entry's icon with searchIcon,
''' so set searchIcon before using it, for example as a search predicate; altComparer lets
''' collections treat entries with the same icon as duplicates.
''' </summary>
Public Class Extensions

    Public searchIcon As String
    Public Sub New()

        searchIcon = ""
    End Sub

    Function FindBaseIcon(alt As frmMain.IconAlts) As Boolean
        If alt.icon = searchIcon Then
            Return True
        End If
        Return False
    End Function

End Class
Public Class altComparer
    Implements IEqualityComparer(Of frmMain.IconAlts)

    Public Overloads Function Equals(x As frmMain.IconAlts, y As frmMain.IconAlts) As Boolean Implements IEqualityComparer(Of frmMain.IconAlts).Equals
        ' The same reference, including both Nothing, returns True before the value comparison.
        If x.icon Is y.icon Then Return True
        Return x.icon = y.icon
    End Function

    Public Overloads Function GetHashCode(obj As frmMain.IconAlts) As Integer Implements IEqualityComparer(Of frmMain.IconAlts).GetHashCode
        ' Entries without an icon all hash to 0, avoiding a call on Nothing.
        If obj.icon Is Nothing Then Return 0
        Return obj.icon.GetHashCode
    End Function
End Class
