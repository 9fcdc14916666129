''' <summary>
''' Checks newInstance against a temporary folder tree and that the comparer merges entries with the
''' same icon name.
''' </summary>
Public Class frmMainTests

    <Fact>
    Public Sub ListsFoldersWithTheirIcons()
        Dim root = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' Bleach has no icon and alt holds no alt.ico, so neither should be listed.
        For Each f In {"a/Naruto/Naruto.ico", "a/Naruto/alt/Naruto.ico", "a/Bleach/x.txt", "b/OnePiece/OnePiece.ico"}
            Directory.CreateDirectory(Path.GetDirectoryName(root & "/" & f))
            File.WriteAllText(root & "/" & f, "")
        Next
        Dim form As New frmMain
        form.newInstance(Array.AsReadOnly({root & "/a", root & "/missing"}))
        ' A second call adds to the earlier state, so both roots' matches are expected; the
        ' missing root was skipped.
        form.newInstance(Array.AsReadOnly({root & "/b"}))
        Assert.Equal({root & "/a/Naruto -> " & root & "/a/Naruto/Naruto.ico, " & root & "/a/Naruto/alt/Naruto.ico",
                      root & "/b/OnePiece -> " & root & "/b/OnePiece/OnePiece.ico"}, CType(form.Controls(0), ListBox).Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub ComparerMatchesOnIconAlone()
        Dim naruto As New frmMain.IconAlts With {.icon = "Naruto", .alts = New List(Of String) From {"a.ico"}}
        Dim narutoAlt As New frmMain.IconAlts With {.icon = "Naruto", .alts = New List(Of String) From {"b.ico"}}
        ' Same icon, different alts, yet one entry remains.
        Assert.Single({naruto, narutoAlt}.Distinct(New altComparer))
    End Sub

End Class
