''' <summary>
''' Collects .ico files grouped by base name and every folder under the given roots, keeping both
''' lists across calls, then shows each folder whose name finds an icon together with all that
''' icon's paths.
''' </summary>
Public Class frmMain

    Public Class IconAlts
        Public icon As String
        Public alts As List(Of String)
    End Class

    Private icons As New List(Of IconAlts)
    Private animeFolders As New List(Of String)

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        newInstance(My.Application.CommandLineArgs)
    End Sub

    ''' <summary>
    ''' Reads each existing folder's icons and anime folders, then lists every folder that has an icon of its name.
    ''' </summary>
    Public Sub newInstance(args As ReadOnlyCollection(Of String))
        For Each folder In args.Where(AddressOf Directory.Exists)
            ' Files sharing a base name in any subfolder form one entry, e.g. a/Naruto/Naruto.ico
            ' and a/Naruto/alt/Naruto.ico give icon Naruto with two alts.
            icons = icons.Concat(From f In Directory.GetFiles(folder, "*.ico", SearchOption.AllDirectories)
                                 Group By icon = Path.GetFileNameWithoutExtension(f) Into Group
                                 Select New IconAlts With {.icon = icon, .alts = Group.ToList()}).Distinct(New altComparer).ToList()
            ' Union keeps the root itself and drops folders already seen.
            animeFolders = animeFolders.Union({folder}.Concat(Directory.GetDirectories(folder, "*", SearchOption.AllDirectories))).ToList()
        Next
        lstMatches.Items.Clear()
        For Each folder In animeFolders
            Dim ext As New Extensions With {.searchIcon = Path.GetFileName(folder)}
            Dim match = icons.Find(AddressOf ext.FindBaseIcon)
            If match IsNot Nothing Then lstMatches.Items.Add(folder & " -> " & String.Join(", ", match.alts))
        Next
    End Sub

End Class
