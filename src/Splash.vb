Public Class Splash

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowTable()
        ' Score still holds the score of the game that has just ended, 0 before the first game.
        ' It must beat the fifth entry to ask for a name.
        If Score > My.Settings.Score5 Then
            NameEntry.Visible = True
            ActiveControl = NameBox
        End If
    End Sub

    Private Sub ShowTable()
        TableLbl.Text = ""
        For Rank As Integer = 1 To 5
            TableLbl.Text &= Rank & ". " & My.Settings("Name" & Rank).PadRight(13) & My.Settings("Score" & Rank).ToString.PadLeft(7) & vbCrLf
        Next
    End Sub

    Private Sub OkBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkBtn.Click
        ' An empty name is refused and asked for again.
        If NameBox.Text.Trim = "" Then
            NameBox.Focus()
            Exit Sub
        End If
        ' Entries that the score beats move down one rank; the fifth drops off. A tie stays above.
        Dim Rank As Integer = 5
        Do While Rank > 1 AndAlso Score > My.Settings("Score" & (Rank - 1))
            My.Settings("Name" & Rank) = My.Settings("Name" & (Rank - 1))
            My.Settings("Score" & Rank) = My.Settings("Score" & (Rank - 1))
            Rank -= 1
        Loop
        My.Settings("Name" & Rank) = NameBox.Text.Trim
        My.Settings("Score" & Rank) = Score
        My.Settings.Save()
        NameEntry.Visible = False
        ShowTable()
    End Sub

    Private Sub StartBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartBtn.Click
        Dim Game As New Form1
        Game.Show()
        Close()
    End Sub
End Class
