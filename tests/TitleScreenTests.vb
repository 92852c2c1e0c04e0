''' <summary>
''' Checks the title screen and its saved high-score table through the program's own start,
''' game-over and name-entry paths. Each instance seeds and saves a table of five names scoring 500
''' down to 100, and clears Score. Tests then show Splash forms, either directly or by losing a game
''' through IveBeenHit and a DeadTimer tick. Name entry is confirmed by clicking OK, and Ranking
''' flattens the table for comparison. Dispose closes every form the test left open.
''' </summary>
Public Class TitleScreenTests
    Implements IDisposable

    Public Sub New()
        Dim Names As String() = {"Ann", "Bob", "Cid", "Dee", "Eve"}
        For Rank As Integer = 1 To 5
            Table("Name" & Rank) = Names(Rank - 1)
            ' Rank 1 gets 600 - 100 = 500, down to rank 5 with 100.
            Table("Score" & Rank) = 600 - 100 * Rank
        Next
        ' Saved so that Reload in a test returns this table rather than values from an earlier
        ' test.
        Table.Save()
        Score = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    Private Shared Function Ranking() As String
        ' The result reads as "Ann 500,Bob 400,Cid 300,Dee 200,Eve 100" for the seeded table.
        Return String.Join(",", Enumerable.Range(1, 5).Select(Function(Rank) Table("Name" & Rank).ToString & " " & Table("Score" & Rank).ToString))
    End Function

    Private Shared Function StartFrom(ByVal Title As Splash) As Form1
        ' The Start click opens Form1 and closes the title screen. Single fails unless exactly one
        ' game window is open.
        Title.StartBtn.PerformClick()
        Dim Game As Form1 = Application.OpenForms.OfType(Of Form1).Single
        AwaitStart(Game)
        Return Game
    End Function

    ''' <summary>Starts a game from the title screen and loses it with the given score.</summary>
    Private Shared Function LoseWith(ByVal Points As Integer) As Splash
        ' Score 0 keeps name entry hidden on this first title screen.
        Dim Title As Splash = TitleAfter(0)
        Dim Game As Form1 = StartFrom(Title)
        Assert.True(Title.IsDisposed)
        ' Score is set only after the game has started, because starting a game clears it.
        Score = Points
        SetField(Game, "Lives", 1)
        Invoke(Game, "IveBeenHit")
        Tick(Game.DeadTimer)
        Assert.True(Game.IsDisposed)
        Return OpenSplash()
    End Function

    Private Shared Function TitleAfter(ByVal Points As Integer) As Splash
        ' Splash_Load reads Score when the form is shown, so it must be set before Show.
        Score = Points
        Dim Title As New Splash
        Title.Show()
        Return Title
    End Function

    Private Shared Sub Confirm(ByVal Title As Splash, ByVal Name As String)
        Title.NameBox.Text = Name
        Title.OkBtn.PerformClick()
    End Sub

    <Fact>
    Public Sub TheProgramOpensOnTheTitleScreenAndStartOpensAGame()
        Dim Seen As New List(Of String)
        Dim Player As New Timer With {.Interval = 300}
        Dim Ticks As Integer = 0
        AddHandler Player.Tick,
            Sub()
                Ticks += 1
                Dim Title As Splash = OpenSplash()
                Dim Game As Form1 = Application.OpenForms.OfType(Of Form1).SingleOrDefault
                If Title IsNot Nothing Then
                    Seen.Add(Title.TableLbl.Text)
                    Seen.Add(Title.Banner.Image.Size.ToString)
                    ' First run: the two readings make Seen.Count 2, so the title closes. Second
                    ' run: the count reaches 4, so Start is clicked, and the next tick records the
                    ' game as Seen(4).
                    If Seen.Count = 2 Then Title.Close() Else Title.StartBtn.PerformClick()
                ElseIf Game IsNot Nothing Then
                    Seen.Add(Game.Name)
                    Game.Close()
                End If
                ' A program that does not end when it should fails the test rather than hang it.
                If Ticks Mod 20 = 0 Then Application.ExitThread()
            End Sub
        ' Closing the title screen with no game open ends the program.
        Player.Start()
        ' Run shows the program's startup form and returns only when the program ends, so the
        ' timer's handler does all the clicking.
        Call New MyInvaders.My.MyApplication().Run({})
        Assert.Contains("1. Ann", Seen(0))
        Assert.Contains("5. Eve", Seen(0))
        ' Eve's 100 is the lowest score, confirming the table text includes scores as well as
        ' names.
        Assert.Contains("100", Seen(0))
        Assert.Equal(MyInvaders.My.Resources.MyinvadersBanner.Size.ToString, Seen(1))
        ' Start closes the title screen; the game window keeps the program running until it closes.
        Player.Start()
        Call New MyInvaders.My.MyApplication().Run({})
        Player.Stop()
        Assert.Equal(5, Seen.Count)
        Assert.Equal("Form1", Seen(4))
    End Sub

    <Fact>
    Public Sub AHighScoreAtGameOverAsksForANameAndIsSaved()
        Dim Title As Splash = LoseWith(350)
        Assert.True(Title.NameEntry.Visible)
        ' A name of spaces trims to empty, so entry stays open and the table is untouched.
        Confirm(Title, "  ")
        Assert.True(Title.NameEntry.Visible)
        Assert.Equal("Ann 500,Bob 400,Cid 300,Dee 200,Eve 100", Ranking)
        Confirm(Title, "Zed")
        Assert.False(Title.NameEntry.Visible)
        Assert.Contains("3. Zed", Title.TableLbl.Text)
        ' Reload reads the saved settings back, proving Zed was stored and not just shown.
        Table.Reload()
        Assert.Equal("Ann 500,Bob 400,Zed 350,Cid 300,Dee 200", Ranking)
    End Sub

    <Fact>
    Public Sub StartAfterAGameOverBeginsAFreshGame()
        Dim Title As Splash = LoseWith(1230)
        ' The title screen keeps the lost game's score. Starting again resets the score, lives,
        ' level and all fifty invaders.
        Assert.Equal(1230, Score)
        Dim Game As Form1 = StartFrom(Title)
        Assert.Equal(0, Score)
        Assert.Equal("0", Game.ScoreLbl.Text)
        Assert.Equal(3, CInt(GetField(Game, "Lives")))
        Assert.Equal(0, CInt(GetField(Game, "Level")))
        Assert.Equal(50, Invaders(Game).Cast(Of Point).Count(Function(Invader) Invader.Y <> 0))
    End Sub

    <Fact>
    Public Sub TheTableTakesAScoreAtItsRankAndTurnsAwayTiesAndMisses()
        ' 100 only ties Eve, and a score must be strictly greater than the fifth entry to be asked
        ' for a name.
        Assert.False(TitleAfter(100).NameEntry.Visible)
        Assert.False(TitleAfter(40).NameEntry.Visible)
        Confirm(TitleAfter(600), "Top")
        Assert.Equal("Top 600,Ann 500,Bob 400,Cid 300,Dee 200", Ranking)
        ' 400 moves Cid down but not Bob, since a tie stays above, and lands at rank 4.
        Confirm(TitleAfter(400), "Tie")
        Assert.Equal("Top 600,Ann 500,Bob 400,Tie 400,Cid 300", Ranking)
        ' 301 does not beat Tie's 400, so it takes rank 5, and Cid drops off.
        Confirm(TitleAfter(301), "Low")
        Assert.Equal("Top 600,Ann 500,Bob 400,Tie 400,Low 301", Ranking)
    End Sub
End Class
