''' <summary>
''' Checks the game window's rules by driving it by hand. Each instance clears the shared Score and
''' opens a fresh Form1 through NewGame, which waits for the game to start and then stops every
''' timer. From there a test advances play only by raising the Tick events it names, and reads or
''' sets Form1's private fields by reflection. Handlers such as IveBeenHit are invoked directly.
''' Dispose closes every open form, including the Splash that a game over opens, so the next test
''' starts from an empty screen.
''' </summary>
Public Class GameTests
    Implements IDisposable

    Private ReadOnly Game As Form1

    Public Sub New()
        ' Score is program-wide and outlives any one window, and some tests below set it directly,
        ' so it is cleared before the game starts.
        Score = 0
        Game = NewGame()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Game-over tests leave a Splash open besides the disposed game, so every open form is
        ' closed here and not just Game.
        CloseAll()
    End Sub

    ''' <summary>
    ''' Point is a structure, so this returns a snapshot of the field; tests call Cannon again after
    ''' each tick rather than keeping the value.
    ''' </summary>
    Private Function Cannon() As Point
        Return CType(GetField(Game, "Cannon"), Point)
    End Function

    Private Function Field(ByVal Name As String) As Integer
        Return CInt(GetField(Game, Name))
    End Function

    <Fact>
    Public Sub StartingAWavePlacesFiftyInvadersFourShieldsAndTheCannon()
        ' Arrays are references, so Wave is the game's live formation: writing into it, as later
        ' tests do, moves the invaders themselves.
        Dim Wave As Point(,) = Invaders(Game)
        For Row As Integer = 0 To 4
            For Column As Integer = 0 To 9
                ' A Y of 0 marks a dead invader, as the kill test shows, so every one of the fifty
                ' must be nonzero here.
                Assert.NotEqual(0, Wave(Row, Column).Y)
                Assert.Equal(Wave(Row, 0).Y, Wave(Row, Column).Y)
                If Column > 0 Then Assert.Equal(Wave(0, Column).X - Wave(0, Column - 1).X, Wave(0, 1).X - Wave(0, 0).X)
            Next
            If Row > 0 Then Assert.True(Wave(Row, 0).Y > Wave(Row - 1, 0).Y)
        Next
        Assert.Equal(70, Wave(0, 0).Y)
        ' The gap between neighbouring shields equals S1L, the first shield's left edge. For
        ' example, S1L 40 and S1R 140 put S2L at 140 + 1 + 40 = 181.
        Dim Gap As Integer = Field("S1L")
        Assert.Equal(Gap, Field("S2L") - Field("S1R") - 1)
        Assert.Equal(Gap, Field("S4L") - Field("S3R") - 1)
        Assert.Equal(655, Cannon.Y)
        Assert.Equal("0", Game.ScoreLbl.Text)
        ' The lives picture is compared by image size, because the resource returns a new image
        ' object each time it is read.
        Assert.Equal(MyInvaders.My.Resources.SmallCannon3.Size, Game.LifeBases.Image.Size)
    End Sub

    <Fact>
    Public Sub TheCannonMovesWithTheKeysAndStopsAtTheEdgesAndWhenHit()
        Dim Start As Integer = Cannon.X
        ' Two ticks with Right held move the cannon 10, so 5 per tick. After release a tick does
        ' not move it. With X held it goes back 5, so X steers left.
        Key(Game, Keys.Right, True)
        Tick(Game.CannonTimer, 2)
        Assert.Equal(Start + 10, Cannon.X)
        Key(Game, Keys.Right, False)
        Tick(Game.CannonTimer)
        Assert.Equal(Start + 10, Cannon.X)
        Key(Game, Keys.X, True)
        Tick(Game.CannonTimer)
        Assert.Equal(Start + 5, Cannon.X)

        ' At ScreenLeft, with X still held, the cannon does not move further left.
        SetField(Game, "Cannon", New Point(Field("ScreenLeft"), Cannon.Y))
        Tick(Game.CannonTimer)
        Assert.Equal(Field("ScreenLeft"), Cannon.X)
        Dim RightStop As Integer = Field("ScreenRight") - Field("CannonWidth")
        SetField(Game, "Cannon", New Point(RightStop, Cannon.Y))
        ' X is still held, so with C also down the cannon must neither pass RightStop nor move
        ' left.
        Key(Game, Keys.C, True)
        Tick(Game.CannonTimer)
        Assert.Equal(RightStop, Cannon.X)

        Invoke(Game, "IveBeenHit")
        Assert.False(Game.CannonTimer.Enabled)
        ' C was already down before the hit. Pressing it again afterwards, away from the right
        ' stop, still leaves PressingRight False.
        SetField(Game, "Cannon", New Point(RightStop - 100, Cannon.Y))
        Key(Game, Keys.C, True)
        Assert.False(CBool(GetField(Game, "PressingRight")))
    End Sub

    <Fact>
    Public Sub FiringLaunchesOneMissileThatKillsAnInvaderAndScores()
        ' One tick launches the missile 18 right of the cannon's left and 12 above it, and moves
        ' it 10 up. With the cannon at Y 655 it shows at 633.
        Key(Game, Keys.ControlKey, True)
        Tick(Game.MyMissileTimer)
        Dim Missile As Point = CType(GetField(Game, "MyMissile"), Point)
        Assert.Equal(Cannon.X + 18, Missile.X)
        Assert.Equal(Cannon.Y - 12 - 10, Missile.Y)
        Tick(Game.MyMissileTimer)
        Assert.Equal(Missile.Y - 10, CType(GetField(Game, "MyMissile"), Point).Y)

        Key(Game, Keys.ControlKey, False)
        ' Shoot sets the missile 25 below the invader, and one 10-pixel rise brings it inside. The
        ' kill clears the invader's Y to 0 and scores 10 for the bottom row.
        Shoot(Game, 4, 3)
        Assert.False(CBool(GetField(Game, "MyMissileFlying")))
        Assert.Equal(0, Invaders(Game)(4, 3).Y)
        Assert.True(Game.PopBox.Visible)
        Assert.Equal(10, Score)
        Assert.Equal("10", Game.ScoreLbl.Text)
        ' The march interval shortens with each kill, from 712 to 676 ms for the second kill, a
        ' top-row one that scores 50.
        Assert.Equal(712, Game.InvTimer.Interval)
        Shoot(Game, 0, 5)
        Assert.Equal(60, Score)
        Assert.Equal(676, Game.InvTimer.Interval)
    End Sub

    <Fact>
    Public Sub AKillHandsTheColumnsFireToTheNextLivingInvaderUp()
        ' Shooters is read once; the assertions rely on the game updating this same array. Each Y
        ' is the row of the column's lowest living invader, or -1 when none is left.
        Dim Shooters As Point() = CType(GetField(Game, "PossibleShooters"), Point())
        Shoot(Game, 2, 6)
        Assert.Equal(4, Shooters(6).Y)
        Shoot(Game, 4, 6)
        Assert.Equal(3, Shooters(6).Y)
        ' With row 2 already dead, killing row 3 hands the fire up past it to row 1.
        Shoot(Game, 3, 6)
        Assert.Equal(1, Shooters(6).Y)
        Shoot(Game, 0, 6)
        Shoot(Game, 1, 6)
        Assert.Equal(-1, Shooters(6).Y)
        Assert.Equal(4, Shooters(5).Y)
    End Sub

    <Fact>
    Public Sub TheFormationMarchesAlternatesFramesAndDropsAfterAnEdge()
        ' Clone copies the Point values, so Before keeps the old positions while the game's array
        ' moves on.
        Dim Before As Point(,) = CType(Invaders(Game).Clone, Point(,))
        Tick(Game.InvTimer)
        Dim Wave As Point(,) = Invaders(Game)
        Dim StepSize As Integer = Wave(0, 0).X - Before(0, 0).X
        Assert.InRange(StepSize, 4, 6)
        Assert.Equal(Before(4, 9).X + StepSize, Wave(4, 9).X)
        Assert.Equal(Before(4, 9).Y, Wave(4, 9).Y)
        ' Assert.Same checks the image reference: the first-row frame alternates between
        ' Row1Right2 and Row1Right1 on successive ticks.
        Assert.Same(Row1Right2, GetField(Game, "iR1"))
        Tick(Game.InvTimer)
        Assert.Same(Row1Right1, GetField(Game, "iR1"))

        Dim Push As Integer = Field("ScreenRight") - Wave(0, 9).X
        For Row As Integer = 0 To 4
            For Column As Integer = 0 To 9
                ' Each element is changed in place in the live array, so this moves the whole
                ' formation until column 9 touches ScreenRight.
                Wave(Row, Column).X += Push
            Next
        Next
        Tick(Game.InvTimer)
        ' The tick at the edge reverses Increment to -5. The following tick drops the formation 23
        ' to 27 and moves it about 5 left, showing the first left-facing frame.
        Assert.Equal(-5, Field("Increment"))
        Dim Top As Point = Wave(0, 0)
        Tick(Game.InvTimer)
        Assert.InRange(Wave(0, 0).Y - Top.Y, 23, 27)
        Assert.InRange(Top.X - Wave(0, 0).X, 4, 6)
        Assert.Same(Row1Left1, GetField(Game, "iR1"))
    End Sub

    <Fact>
    Public Sub FewerInvadersMarchFaster()
        ' Kill numbers map to row Kill \ 10 and column Kill Mod 10. Kills 0 to 40 leave 9
        ' invaders, and the step grows from 5 to 6 while keeping its sign.
        ShootInOrder(Game, 0, 40)
        Assert.Equal(6, Field("Increment"))
        SetField(Game, "Increment", -6)
        ' With the formation made to march left, 5 survivors give -11, and a lone survivor at (4,
        ' 9) gives -20. One tick then moves it about 20.
        ShootInOrder(Game, 41, 44)
        Assert.Equal(-11, Field("Increment"))
        ShootInOrder(Game, 45, 48)
        Assert.Equal(-20, Field("Increment"))
        Dim Before As Integer = Invaders(Game)(4, 9).X
        Tick(Game.InvTimer)
        Assert.InRange(Before - Invaders(Game)(4, 9).X, 19, 21)
    End Sub

    <Fact>
    Public Sub AnInvaderReachingTheCannonsLineEndsTheGame()
        ' Y + 28 is the invader's bottom edge, the same offset enemy missiles leave from. This
        ' puts it level with the cannon's top without a drop, and the next tick ends the game.
        Invaders(Game)(4, 2).Y = Cannon.Y - 28
        Tick(Game.InvTimer)
        Assert.Equal(0, Field("Lives"))
        Assert.True(Game.DeadTimer.Enabled)
        Tick(Game.DeadTimer)
        Assert.True(Game.IsDisposed)
        Assert.NotNull(OpenSplash)
    End Sub

    <Fact>
    Public Sub EnemyFireComesFromTheLowestInvadersAndCostsALife()
        Tick(Game.LaunchTimer, 3)
        Assert.Equal(2, Field("MissilesInFlight"))
        Dim Slots As Point() = CType(GetField(Game, "Imissiles"), Point())
        ' Each missile leaves the middle of the bottom edge of a bottom-row invader.
        For Each Missile As Point In Slots.Take(2)
            ' The integer division accepts an offset of 18 or 19 from some bottom-row invader's
            ' left edge. Every invader is alive, so each column's lowest shooter is in row 4.
            Assert.Contains(Enumerable.Range(0, 10), Function(Column) (Missile.X - Invaders(Game)(4, Column).X) \ 2 = 9)
            Assert.Equal(Invaders(Game)(4, 0).Y + 28, Missile.Y)
        Next

        ' Slots is the game's own array, so moving slot 0 to just above the cannon makes the next
        ' missile tick hit it.
        Slots(0) = New Point(Cannon.X + 10, Cannon.Y - 20)
        Tick(Game.InvaderMissileTimer)
        Assert.False(CBool(GetField(Game, "M1Flying")))
        Assert.Equal(2, Field("Lives"))
        Assert.True(CBool(GetField(Game, "BeenHit")))
        Assert.False(Game.InvTimer.Enabled)
        Assert.False(Game.UFOtimer.Enabled)
        Tick(Game.DeadTimer)
        Assert.False(CBool(GetField(Game, "BeenHit")))
        ' Timers restarted by the DeadTimer tick fire only through the message loop, which this
        ' test never runs. InvTimer is stopped so it cannot march during later steps.
        Assert.True(Game.InvTimer.Enabled And Game.CannonTimer.Enabled And Game.LaunchTimer.Enabled And Game.UFOtimer.Enabled)
        Game.InvTimer.Stop()

        SetField(Game, "Lives", 1)
        ' On the last life a hit ends the game: the DeadTimer tick disposes the window and opens
        ' the title screen.
        Invoke(Game, "IveBeenHit")
        Tick(Game.DeadTimer)
        Assert.True(Game.IsDisposed)
        Assert.NotNull(OpenSplash)
    End Sub

    <Fact>
    Public Sub MissilesCutHolesInShieldsAndPassThroughHoles()
        ' Shields are tested against what is painted on screen, so the window is given time to
        ' paint before pixels are read.
        Pump(100)
        Dim Top As Integer = Field("ShieldsTop")
        Dim Bottom As Integer = Field("ShieldsBottom")
        Dim Slots As Point() = CType(GetField(Game, "Imissiles"), Point())
        ' An enemy missile falls onto the second shield and stops in it.
        Dim Across As Integer = Field("S2L") + 50
        ' Before the shot, the pixel under the missile's path has the shield colour. After the
        ' missile stops in the shield, the same pixel reads black: it leaves a hole.
        Assert.Equal(-13369600, ReadScreen(Game, New Rectangle(Across, Top, 3, 1)).GetPixel(1, 0).ToArgb)
        Slots(0) = New Point(Across, Top - 30)
        SetField(Game, "M1Flying", True)
        SetField(Game, "MissilesInFlight", 1)
        Tick(Game.InvaderMissileTimer, 5)
        Assert.False(CBool(GetField(Game, "M1Flying")))
        Assert.Equal(Color.Black.ToArgb, ReadScreen(Game, New Rectangle(Across, Top, 3, 1)).GetPixel(1, 0).ToArgb)

        ' The player's missile rises into the third shield from below and stops in its bottom edge.
        Across = Field("S3L") + 50
        SetField(Game, "MyMissile", New Point(Across, Bottom + 15))
        SetField(Game, "MyMissileFlying", True)
        Tick(Game.MyMissileTimer, 2)
        Assert.False(CBool(GetField(Game, "MyMissileFlying")))
        Assert.Equal(Color.Black.ToArgb, ReadScreen(Game, New Rectangle(Across, Bottom, 3, 1)).GetPixel(1, 0).ToArgb)

        ' Through a hole that runs the whole height of the fourth shield, a missile goes on.
        Across = Field("S4L") + 50
        ' Painting a black strip 23 wide over the shield's full height makes a hole as far as the
        ' game can tell, so the missile keeps falling past Bottom.
        Game.CreateGraphics.FillRectangle(Brushes.Black, Across - 10, Top, 23, Bottom - Top + 1)
        Slots(0) = New Point(Across, Top - 30)
        SetField(Game, "M1Flying", True)
        Tick(Game.InvaderMissileTimer, 10)
        Assert.True(CBool(GetField(Game, "M1Flying")))
        Assert.True(Slots(0).Y > Bottom)
    End Sub

    <Fact>
    Public Sub ShieldEdgesDecideWhichMissilesMeetAShield()
        Dim Top As Integer = Field("ShieldsTop")
        Dim Bottom As Integer = Field("ShieldsBottom")
        Dim Left As Integer = Field("S1L")
        Dim Right As Integer = Field("S1R")
        ' Enemy missiles are tested by their lowest row, the player's by their top row.
        For Each EnemyCase As Object() In {
                New Object() {Left - 3, Top - 11, False}, New Object() {Left - 2, Top - 11, True},
                New Object() {Right, Top - 11, True}, New Object() {Right + 1, Top - 11, False},
                New Object() {Left + 50, Top - 12, False}, New Object() {Left + 50, Bottom - 11, True},
                New Object() {Left + 50, Bottom - 10, False}, New Object() {Field("S3R") + 5, Top, False}}
            ' A missile at X spans columns X to X+2: Left-2 is the first hit and Right+1 the first
            ' miss. An enemy missile meets the shield while its row Y+11 lies from Top to Bottom.
            Assert.Equal(EnemyCase(2), Invoke(Game, "CheckShieldCollision", New Point(CInt(EnemyCase(0)), CInt(EnemyCase(1)))))
        Next
        ' The player's missile meets the shield for any Y from Top-11 to Bottom, while its columns
        ' touch it. S4L-2 reaches the fourth shield by its third column.
        For Each PlayerCase As Object() In {
                New Object() {Right, Bottom, True}, New Object() {Right, Bottom + 1, False},
                New Object() {Right, Top - 11, True}, New Object() {Right, Top - 12, False},
                New Object() {Right + 1, Bottom, False}, New Object() {Field("S4L") - 2, Bottom, True}}
            SetField(Game, "MyMissile", New Point(CInt(PlayerCase(0)), CInt(PlayerCase(1))))
            Assert.Equal(PlayerCase(2), Invoke(Game, "CheckMyMissileShieldCollision"))
        Next
    End Sub

    <Fact>
    Public Sub ClearingAWaveStartsTheNextLevelLowerDown()
        ' All fifty kills total 1500 points. The level-up keeps the three lives, and the next wave
        ' starts 20 lower, at Y 90 instead of 70.
        ShootInOrder(Game, 0, 49)
        Assert.True(Game.ReadyLbl.Visible)
        Assert.Equal("Get ready for level 2", Game.ReadyLbl.Text)
        Assert.True(Game.LevelTimer.Enabled)
        Assert.Equal(3, Field("MaxMissiles"))
        Tick(Game.LevelTimer)
        Assert.False(Game.ReadyLbl.Visible)
        Assert.Equal(90, Invaders(Game)(0, 0).Y)
        Assert.Equal(1500, Score)
        Assert.Equal("1500", Game.ScoreLbl.Text)
        Assert.Equal(3, Field("Lives"))

        ' A level-up leaves MaxMissiles at 5 instead of changing it.
        SetField(Game, "MaxMissiles", 5)
        ShootInOrder(Game, 0, 49)
        Assert.Equal(5, Field("MaxMissiles"))
        Assert.Equal("Get ready for level 3", Game.ReadyLbl.Text)
    End Sub

    <Fact>
    Public Sub TheLivesPictureShowsTheCountAndPast5000ComesOneExtraLife()
        ' A kill from 4990 reaches exactly 5000 and gives no life. The next kill passes 5000, and
        ' lives go to 4 with the four-cannon picture.
        Score = 4990
        Shoot(Game, 4, 0)
        Assert.Equal(3, Field("Lives"))
        Shoot(Game, 4, 1)
        Assert.Equal(4, Field("Lives"))
        Assert.Equal(MyInvaders.My.Resources.SmallCannon4.Size, Game.LifeBases.Image.Size)
        Score = 4990
        Shoot(Game, 4, 2)
        Assert.Equal(4, Field("Lives"))
        ' A hit takes the picture back to three cannons. Losing the last life hides the picture
        ' altogether.
        Invoke(Game, "IveBeenHit")
        Assert.Equal(MyInvaders.My.Resources.SmallCannon3.Size, Game.LifeBases.Image.Size)
        SetField(Game, "Lives", 1)
        Invoke(Game, "IveBeenHit")
        Assert.False(Game.LifeBases.Visible)
    End Sub

    <Fact>
    Public Sub TheSaucerCrossesFromTheLeftAndTheNextWaitIsArmed()
        ' The UFOtimer tick launches the saucer and disarms itself. One move tick puts the saucer
        ' at X 8, between the score label and the top invader row at 70.
        Tick(Game.UFOtimer)
        Assert.False(Game.UFOtimer.Enabled)
        Assert.True(CBool(GetField(Game, "SaucerFlying")))
        Tick(Game.UFOmoveTimer)
        Dim Saucer As Point = CType(GetField(Game, "Saucer"), Point)
        Assert.Equal(8, Saucer.X)
        Assert.InRange(Saucer.Y, Game.ScoreLbl.Bottom, 70 - SaucerImage.Height)
        Dim Look As Integer = CType(SaucerImage, Bitmap).GetPixel(0, 0).ToArgb
        ' The screen near the saucer's corner must match the colour of the image's top-left pixel,
        ' so the saucer is really drawn.
        Assert.Equal(Look, ReadScreen(Game, New Rectangle(Saucer.X + 5, Saucer.Y + 5, 1, 1)).GetPixel(0, 0).ToArgb)
        Tick(Game.SoundTimer)
        Assert.False(CBool(GetField(Game, "SaucerFlying")))
        Assert.True(CBool(GetField(Game, "SoundPlayed")))

        ' Placed 4 short of ScreenRight plus Border, the saucer leaves on the next move tick. It
        ' is erased to black, and UFOtimer is rearmed with a new wait between 10 and 49 seconds.
        Saucer.X = Field("ScreenRight") + Field("Border") - 4
        SetField(Game, "Saucer", Saucer)
        Tick(Game.UFOmoveTimer)
        Assert.False(Game.UFOmoveTimer.Enabled)
        Assert.Equal(Color.Black.ToArgb, ReadScreen(Game, New Rectangle(Saucer.X + 13, Saucer.Y + 5, 1, 1)).GetPixel(0, 0).ToArgb)
        Assert.True(Game.UFOtimer.Enabled)
        Assert.InRange(Game.UFOtimer.Interval, 10000, 49000)
    End Sub

    <Fact>
    Public Sub ShootingTheSaucerScoresAndArmsTheNextWait()
        Tick(Game.UFOtimer)
        Tick(Game.UFOmoveTimer, 10)
        Dim Saucer As Point = CType(GetField(Game, "Saucer"), Point)
        ' A missile just right of the saucer's image rises to Y+15 without a hit. At X+10 the same
        ' rise scores 100, 200 or 300.
        SetField(Game, "MyMissile", New Point(Saucer.X + SaucerImage.Width, Saucer.Y + 25))
        SetField(Game, "MyMissileFlying", True)
        Tick(Game.MyMissileTimer)
        Assert.True(CBool(GetField(Game, "MyMissileFlying")))
        Assert.Equal(0, Score)

        SetField(Game, "MyMissile", New Point(Saucer.X + 10, Saucer.Y + 25))
        Tick(Game.MyMissileTimer)
        Assert.False(CBool(GetField(Game, "MyMissileFlying")))
        Assert.Contains(Score, {100, 200, 300})
        Assert.Equal(Score.ToString, Game.ScoreLbl.Text)
        Assert.False(Game.UFOmoveTimer.Enabled)
        Assert.False(CBool(GetField(Game, "SaucerFlying")))
        Assert.True(Game.UFOhitTimer.Enabled)
        ' UFOhitTimer's single tick ends the hit display and arms the next saucer wait.
        Tick(Game.UFOhitTimer)
        Assert.False(Game.UFOhitTimer.Enabled)
        Assert.True(Game.UFOtimer.Enabled)
        Assert.InRange(Game.UFOtimer.Interval, 10000, 49000)
    End Sub
End Class
