Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    'The Following is used to play memorable game boys 'dum dum dum' sound
    Friend WithEvents MarchPlayer As New System.Media.SoundPlayer
#End Region

    ''' <summary>
    ''' True means the march loop must be restarted on the next InvTimer tick.
    ''' </summary>
    Dim SoundPlayed As Boolean = True
    Dim Looping As Boolean = False

    'Cannon
    Dim Cannon As Point
    Dim CannonImage As Image = My.Resources.Cannon
    Dim TopOfCannon As Integer
    Dim CannonWidth As Integer = CannonImage.Width
    Dim CannonHeight As Integer = CannonImage.Height
    Dim CannonHit1 As Image = My.Resources.CannonHit
    Dim CannonHit2 As Image = My.Resources.CannonHit2
    Dim Pop As Image = My.Resources.Pop

    'My Missile
    Dim MyMissile As Point
    Dim MissileHeight As Integer = MyMissileImage.Height
    Dim MissileWidth As Integer = MyMissileImage.Width
    Dim DamageZone As Integer = 8 'max depth in a shield that a missile can damage
    Dim DamageZone2 As Integer

    'Invaders
    'Arrays to hold images
    Dim iR1, iR2, iR3, iR4, iR5 As Image
    Dim NotIr1, NotIr2, NotIr3, NotIr4, NotIr5 As Image
    'Border on left, right and top
    Dim Border As Integer = 30
    'Restricted screen area
    Dim ScreenLeft As Integer = Border
    Dim ScreenRight As Integer
    Dim ScreenTop As Integer = 20
    Dim ScreenBottom As Integer
    'Shields
    Dim ShieldWidth As Integer
    Dim ShieldHeight As Integer
    Dim ShieldsTop As Integer = 550
    Dim ShieldsBottom As Integer
    '8 x-coords: 4 Left X and 4 Right X
    Dim S1R, S2R, S3R, S4R, S1L, S2L, S3L, S4L, ShieldEdge As Integer
    Dim MyBmp As Bitmap

    Dim HitpointX1, HitpointX2, HitpointY As Integer
    Dim MyHitpointX1, MyHitpointX2, MyHitpointY As Integer

    'Invaders Missiles
    Dim Imissiles(4) As Point
    ''' <summary>
    ''' One flag per slot in Imissiles. A slot's point only matters while its flag is set.
    ''' </summary>
    Dim M1Flying As Boolean = False
    Dim M2Flying As Boolean = False
    Dim M3Flying As Boolean = False
    Dim M4Flying As Boolean = False
    Dim M5Flying As Boolean = False
    'Game
    Dim MyMissileFlying As Boolean = False
    Dim Firing As Boolean = False
    Dim DropNow As Boolean = False
    Const PixelDrop As Integer = 25

    Dim Increment As Integer
    ''' <summary>
    ''' One entry per column. X is the column and Y is the row of the lowest living invader, or -1
    ''' once the column is empty. Only these invaders may fire.
    ''' </summary>
    Dim PossibleShooters(9) As Point
    Dim BeenHit As Boolean = False
    Dim Lives As Integer = 3
    Dim Level As Integer = 0
    Dim NumberOfALiens As Integer = 50
    Dim MissilesInFlight As Integer = 0
    Dim MaxMissiles As Integer = 2
    Dim PressingLeft As Boolean = False
    Dim PressingRight As Boolean = False
    Dim GameStarted As Boolean = False
    Dim BonusAchieved As Boolean = False
    Dim Img1 As Boolean = True
    ''' <summary>
    ''' Indexed by (row, column): rows 0 to 4 from top to bottom, columns 0 to 9. Y = 0 marks a
    ''' destroyed invader.
    ''' </summary>
    Dim Invaders(5, 10) As Point 'locations of invaders
    'UFO
    Dim Saucer As Point
    Dim SaucerFlying As Boolean = False

    Dim ShieldImage As Bitmap

    Dim ReadyToDrawShields As Boolean = False

    Public Sub New()
        InitializeComponent()
        AddHandler UFOtimer.Tick, AddressOf UFOtimer_Tick
    End Sub

    Private Sub Form1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' ShieldImage and the shield positions are only set once StartGame has run.
        If Not ReadyToDrawShields Then Exit Sub
        ' Damage is never written back to ShieldImage, so this repaint shows every shield whole
        ' again.
        RenderShields()
        Dim g As Graphics = CreateGraphics()
        g.DrawImage(CannonImage, Cannon)
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Allow the form to process key input before it is given to the control
        KeyPreview = True
        PopBox.Image = Pop
        Score = 0
        Cannon.X = 100
        MarchPlayer.Stream = My.Resources.March4
        MarchPlayer.LoadAsync()
        ' StartGame runs 200 ms later from StartGameTimer rather than during Load.
        StartGameTimer.Enabled = True
        StartGameTimer.Start()
    End Sub

    Private Sub DrawShields()
        ShieldImage = My.Resources.Shield2
        ShieldImage.MakeTransparent(Color.Black)
        ShieldWidth = ShieldImage.Width
        ShieldHeight = ShieldImage.Height
        ' Inclusive bottom row of the shields.
        ShieldsBottom = ShieldsTop + ShieldImage.Height - 1
        RenderShields()
    End Sub
    Private Sub RenderShields()
        Dim g As Graphics = CreateGraphics
        g.DrawImage(ShieldImage, S1L, ShieldsTop)
        g.DrawImage(ShieldImage, S2L, ShieldsTop)
        g.DrawImage(ShieldImage, S3L, ShieldsTop)
        g.DrawImage(ShieldImage, S4L, ShieldsTop)
    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.S Then MsgBox(Environment.StackTrace)
        ' While the hit sequence runs, movement and fire keys are ignored. KeyUp still clears the
        ' flags.
        If BeenHit Then Exit Sub
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.X Then
            PressingLeft = True 'Second click or different key click still true, direction change
            PressingRight = False
        End If
        If e.KeyCode = Keys.Right Or e.KeyCode = Keys.C Then
            PressingRight = True
            PressingLeft = False
        End If
        If e.KeyCode = Keys.ControlKey Then
            Firing = True
        End If
    End Sub

    Private Sub LaunchMissile()
        If SaucerFlying = False Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(My.Resources.Gun2, AudioPlayMode.Background)
            SoundPlayed = True
        End If
        MyMissileFlying = True
        ' Centres the missile on the cannon. The halves are Double and the sum is rounded to
        ' Integer.
        MyMissile.X = Cannon.X + CannonWidth / 2 - MissileWidth / 2
        MyMissile.Y = Cannon.Y - MissileHeight
        DrawMissile(MyMissile)
        ' Checked before the first move, so an invader directly above the cannon is hit at launch.
        If CheckMyMissileHit() Then KillMissile()
    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.X Then
            PressingLeft = False
        End If
        If e.KeyCode = Keys.Right Or e.KeyCode = Keys.C Then
            PressingRight = False
        End If
        If e.KeyCode = Keys.ControlKey Then
            Firing = False
        End If
    End Sub
    Private Sub StartGame()
        ReadyToDrawShields = True
        LevelTimer.Enabled = False
        LevelTimer.Stop()
        ' Must be set before PlaceInvaders, which sizes the formation from it. Me.Width is the
        ' outer width, border included.
        ScreenRight = Me.Width - Border
        Cannon.Y = 655
        DropNow = False
        BeenHit = False
        MissilesInFlight = 0
        M1Flying = False
        M2Flying = False
        M3Flying = False
        M4Flying = False
        M5Flying = False
        'Tells whether to swap to Next(True) or Previous(False) image
        'Hardcoded start with color
        iR1 = Row1Right1
        iR2 = Row2Right1
        iR3 = Row3Right1
        iR4 = Row4Right1
        iR5 = Row5Right1
        Increment = 5
        ' A formation that cannot fit ends the program.
        If Not PlaceInvaders() Then Application.Exit() : Exit Sub
        LifeBases.Visible = True

        ScoreLbl.Text = Score.ToString
        ShieldWidth = My.Resources.Shield2.Width

        'Calc distance left edge, first left edge to 1st shield, between shields, last shield to right edge
        'Shields are equally space between each other,left edge of screen and right edge of screen
        Dim bw As Integer = (Me.Width - (ShieldWidth * 4)) / 5
        ' The five gaps are equal. With Me.Width 950 and ShieldWidth 100, bw is 110 and the left
        ' edges are 110, 320, 530 and 740.
        S1L = bw
        S2L = S1L + ShieldWidth + bw
        S3L = S2L + ShieldWidth + bw
        S4L = S3L + ShieldWidth + bw
        DrawShields()

        ' Right edges are inclusive (S4R is 839 in the example above), and the collision tests
        ' compare against them with <=.
        S1R = S1L + ShieldWidth - 1
        S2R = S2L + ShieldWidth - 1
        S3R = S3L + ShieldWidth - 1
        S4R = S4L + ShieldWidth - 1

        UpdateLivesImage()
        Dim g As Graphics = CreateGraphics()
        g.DrawImage(CannonImage, Cannon)
        ' ScreenBottom is the cannon's lower edge, where enemy missiles are removed.
        TopOfCannon = Cannon.Y
        ScreenBottom = TopOfCannon + CannonHeight

        Randomize()
        InvTimer.Interval = 750
        InvTimer.Enabled = True
        InvTimer.Start()
        CannonTimer.Enabled = True
        CannonTimer.Start()
        InvaderMissileTimer.Enabled = True
        InvaderMissileTimer.Start()
        LaunchTimer.Enabled = True
        LaunchTimer.Start()
        MyMissileTimer.Enabled = True
        MyMissileTimer.Start()
        ScreetchTimer.Enabled = True
        ScreetchTimer.Start()
        SoundPlayed = True
        SetUFOtimer()
    End Sub
    Private Sub DrawImage(ByVal X As Integer, ByVal Y As Integer, ByVal Pic As Image)
        'Draw image and leave trace, undraw will 'undate' later
        Dim g As Graphics
        g = CreateGraphics()
        g.DrawImage(Pic, X, Y)
        g.Dispose()
    End Sub
    Private Sub UndrawRectangle(ByVal X As Integer, ByVal Y As Integer, ByVal Width As Integer, ByVal Height As Integer)
        Dim g As Graphics
        g = CreateGraphics()
        g.FillRectangle(Brushes.Black, X, Y, Width, Height)
        g.Dispose()
    End Sub
    Private Sub UpdateLivesImage()
        Select Case Lives
            Case 0
                LifeBases.Visible = False
            Case 1
                LifeBases.Image = My.Resources.SmallCannon
            Case 2
                LifeBases.Image = My.Resources.SmallCannon2
            Case 3
                LifeBases.Image = My.Resources.SmallCannon3
            Case 4
                LifeBases.Image = My.Resources.SmallCannon4
        End Select
    End Sub
    Private Function PlaceInvaders() As Boolean
        'Make size of images the same, set them up initially
        'initially start at row with color change, Images later can upated and number is enough
        'Largest image as initial iR1 -> iR5
        Dim Width1 As Integer = Row1Right1.Width
        Dim Width2 As Integer = Row2Right1.Width
        Dim Width3 As Integer = Row3Right1.Width
        Dim Width4 As Integer = Row4Right1.Width
        Dim Width5 As Integer = Row5Right1.Width
        Dim IW As Integer = Width1
        If Width2 > IW Then IW = Width2
        If Width3 > IW Then IW = Width3
        If Width4 > IW Then IW = Width4
        If Width5 > IW Then IW = Width5

        'Maximum Width IW -> width of largest image
        Dim TopLine As Integer = 70
        Dim MidSpaceX As Integer = 24
        Dim MidSpaceY As Integer = 23
        Dim StartX As Integer = 50
        Dim SRH As Integer 'storage to compare room available to size of invaders
        Dim SRV As Integer 'storage to compare room available to size of invaders
        ' This uses ScreenRight, so StartGame must set it before calling here.
        Dim AvailWidth As Integer = ScreenRight - ScreenLeft
        ' With ShieldsTop 550 and ScreenTop 20, this is 510 pixels.
        Dim AvailHeight As Integer = ShieldsTop - ScreenTop - 20

        Dim StartYAdd As Integer

        'First check if we can fit in the user specified invaders
        Do
            ' The first pass tries a gap of 23, then shrinks it by 1 until ten columns fit. For
            ' example, IW = 40 gives 50 + 63 * 9 + 40 = 657. A gap under 10 is refused below.
            MidSpaceX = MidSpaceX - 1
            SRH = StartX + (IW + MidSpaceX) * 9 + IW
            If SRH < AvailWidth Then Exit Do
        Loop
        If MidSpaceX < 10 Then
            MsgBox("The size of image selected is too large (X). Unable to proceed.", MsgBoxStyle.Exclamation, "Choose a smaller image")
            Return False
        End If

        Do
            MidSpaceY = MidSpaceY - 1
            SRV = TopLine + (4 * MidSpaceY) + _
                    Row1Left1.Height + _
                    Row2Left1.Height + _
                    Row3Left1.Height + _
                    Row4Left1.Height + _
                     Row5Left1.Height
            If SRV <= AvailHeight Then Exit Do
        Loop
        If MidSpaceY < 10 Then
            MsgBox("The size of image selected is too large (Y). Unable to proceed.", MsgBoxStyle.Exclamation, "Choose a smaller image")
            Return False
        End If
        ' Each level starts the formation 20 pixels lower, because the loop always subtracts 10 at
        ' least once: level 0 gives 0, level 1 gives 20, level 2 gives 40. It then backs off in
        ' steps of 10 until the bottom row ends at least 10 pixels above ShieldsTop.
        StartYAdd = 10 + Level * 20
        Do
            StartYAdd = StartYAdd - 10
        Loop Until StartYAdd + TopLine + 4 * MidSpaceY + _
            Row1Left1.Height + _
            Row2Left1.Height + _
            Row3Left1.Height + _
            Row4Left1.Height + _
            Row5Left1.Height <= ShieldsTop - 10

        Dim NextRow As Image = Row1Right1
        Dim XPos As Integer
        Dim YPos As Integer
        Dim R, C As Integer

        For R = 0 To 4
            For C = 0 To 9
                XPos = StartX + (IW + MidSpaceX) * C
                Select Case R
                    Case 0
                        YPos = StartYAdd + TopLine
                        NextRow = Row1Right1
                    Case 1
                        YPos = StartYAdd + TopLine + (Row1Left1.Height + MidSpaceY)
                        NextRow = Row2Right1
                    Case 2
                        YPos = StartYAdd + TopLine + Row1Left1.Height + Row2Left1.Height + 2 * MidSpaceY
                        NextRow = Row3Right1
                    Case 3
                        YPos = StartYAdd + TopLine + Row1Left1.Height + Row2Left1.Height + Row3Left1.Height + 3 * MidSpaceY
                        NextRow = Row4Right1
                    Case 4
                        YPos = StartYAdd + TopLine + Row1Left1.Height + _
                            Row2Left1.Height + _
                            Row3Left1.Height + _
                            Row4Left1.Height + 4 * MidSpaceY
                        NextRow = Row5Right1
                End Select
                Invaders(R, C) = New Point(XPos, YPos)
                DrawImage(XPos, YPos, NextRow)
                If R = 4 Then 'fill array for those left on bottom row
                    PossibleShooters(C).X = C
                    PossibleShooters(C).Y = 4
                End If
            Next
        Next
        Return True

    End Function

    Private Sub InvTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvTimer.Tick
        ' SoundPlayed = True asks for the march loop to be restarted; this tick restarts it and
        ' clears the flag.
        If SoundPlayed = True Then SoundPlayed = False : MarchPlayer.PlayLooping()
        MoveImages()
    End Sub

    Private Sub MoveImages()
        'Move them horizontally based on 'Increment'
        'If any reach end of screen have the change direction and move down
        Dim AnImg As Image
        Dim LastImg As Image
        Dim Ih As Integer 'height of image
        Dim Drop As Integer = 0 'don't drop
        Dim XloopNum As Integer
        Dim PastBottom As Boolean = False
        Dim HitEndOfScreen As Boolean = False
        Dim Aloc As Point 'location of existing image
        Dim LowestY As Integer = 0
        Dim DropNowLocal As Boolean = False

        'Toggle 2 times - set images as necessary
        'at edge set the DropNow
        AnImg = iR1
        LastImg = iR1
        ' The step is Increment - 1 to Increment + 1 pixels. With Increment = 5 that is 4 to 6;
        ' with -5 it is -6 to -4.
        XloopNum = Increment - 1 + Int(Rnd() * 3) 'how much to move this loop
        If DropNow Then
            DropNow = False
            ' The 23 to 27 pixel drop comes on the tick after an edge was reached, when the
            ' direction has already flipped.
            Drop = 23 + Int(Rnd(1) * 5)
            DropNowLocal = True
        End If
        ' SelectImages swaps frames before the loop, so NotIr holds last tick's frame, and its
        ' size is what gets erased.
        SelectImages()

        For X = 0 To 9
            For Y = 0 To 4
                Aloc = Invaders(Y, X)
                If Aloc.Y = 0 Then Continue For
                'Setup to be in for calculations prior to loop
                Select Case Y
                    Case 0
                        AnImg = iR1
                        LastImg = NotIr1
                    Case 1
                        AnImg = iR2
                        LastImg = NotIr2
                    Case 2
                        AnImg = iR3
                        LastImg = NotIr3
                    Case 3
                        AnImg = iR4
                        LastImg = NotIr4
                    Case 4
                        AnImg = iR5
                        LastImg = NotIr5
                End Select
                Ih = AnImg.Height
                Dim Iw As Integer = AnImg.Width
                UndrawRectangle(Aloc.X, Aloc.Y, LastImg.Width, LastImg.Height) 'may grow larger next to be sure
                'Bigger of the 2 -> Thus earlier the point of overlap will cover
                Aloc.X = Aloc.X + XloopNum
                Aloc.Y = Aloc.Y + Drop
                Invaders(Y, X) = Aloc
                'Draw new location
                DrawImage(Aloc.X, Aloc.Y, AnImg)
                'exceed bottom border
                If Aloc.Y + Ih >= TopOfCannon Then PastBottom = True
                If Aloc.Y > LowestY Then LowestY = Aloc.Y
                'right end
                If Aloc.X < ScreenLeft And Increment < 0 Or Aloc.X + Iw > ScreenRight And Increment > 0 Then
                    'at left end or right end
                    HitEndOfScreen = True
                End If
            Next
        Next
        'Dropped? if so game over
        If PastBottom Then
            'lose a base
            Lives = 1
            ' Lives is forced to 1 so that IveBeenHit drops it to 0, and DeadTimer then ends the
            ' game.
            IveBeenHit() 'lose everything at once
            Exit Sub
        End If
        'hit the end of the line?
        If HitEndOfScreen Then
            'switch direction
            'place change procedure here- the plus on increment filp-flops
            Increment = -Increment
            ' DropNow is used up by the next MoveImages call.
            DropNow = True
        End If
    End Sub

    Private Sub SelectImages()
        If Increment > 0 Then
            If Img1 Then
                iR1 = Row1Right2
                iR2 = Row2Right2
                iR3 = Row3Right2
                iR4 = Row4Right2
                iR5 = Row5Right2
                NotIr1 = Row1Right1
                NotIr2 = Row2Right1
                NotIr3 = Row3Right1
                NotIr4 = Row4Right1
                NotIr5 = Row5Right1
            Else
                iR1 = Row1Right1
                iR2 = Row2Right1
                iR3 = Row3Right1
                iR4 = Row4Right1
                iR5 = Row5Right1
                NotIr1 = Row1Right2
                NotIr2 = Row2Right2
                NotIr3 = Row3Right2
                NotIr4 = Row4Right2
                NotIr5 = Row5Right2
            End If
        Else
            If Img1 Then
                iR1 = Row1Left2
                iR2 = Row2Left2
                iR3 = Row3Left2
                iR4 = Row4Left2
                iR5 = Row5Left2
                NotIr1 = Row1Left1
                NotIr2 = Row2Left1
                NotIr3 = Row3Left1
                NotIr4 = Row4Left1
                NotIr5 = Row5Left1
            Else
                iR1 = Row1Left1
                iR2 = Row2Left1
                iR3 = Row3Left1
                iR4 = Row4Left1
                iR5 = Row5Left1
                NotIr1 = Row1Left2
                NotIr2 = Row2Left2
                NotIr3 = Row3Left2
                NotIr4 = Row4Left2
                NotIr5 = Row5Left2
            End If
        End If
        Img1 = Not Img1
    End Sub
    Private Sub GameOver()
        'go back to splash screen
        Dim SplashScreen As New Splash
        SplashScreen.Show()
        Close()
    End Sub
    Private Sub CannonTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CannonTimer.Tick
        movegun()
    End Sub
    Private Sub movegun()
        Dim g As Graphics = CreateGraphics()

        If PressingLeft Then
            If Cannon.X > ScreenLeft Then
                UndrawRectangle(Cannon.X, Cannon.Y, CannonWidth, CannonHeight)
                Cannon.X = Cannon.X - 5
                g.DrawImage(CannonImage, Cannon)
            Else
                ' At the edge the flag is cleared, so movement resumes only on a new KeyDown, such
                ' as key repeat.
                PressingLeft = False
            End If
        ElseIf PressingRight Then
            If Cannon.X + CannonWidth < ScreenRight Then
                UndrawRectangle(Cannon.X, Cannon.Y, CannonWidth, CannonHeight) 'undraw old
                Cannon.X = Cannon.X + 5
                g.DrawImage(CannonImage, Cannon)
            Else
                PressingRight = False
            End If
        End If
        g.Dispose()
    End Sub
    Private Sub MyMissileTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyMissileTimer.Tick
        If Firing And Not MyMissileFlying Then LaunchMissile()
        If MyMissileFlying Then
            MoveMyMissile()
            DrawMissile(MyMissile)
            ' A hit on an invader or reaching ScreenTop ends the missile first. Shields are tested
            ' only when no invader was hit, and the saucer only when neither happened.
            If CheckMyMissileHit() Or MyMissile.Y <= ScreenTop Then
                KillMissile()
            ElseIf CheckMyMissileShieldCollision() Then
                MyMissileStrike()
            Else
                CheckIfSaucerHit()
            End If
        End If
    End Sub
    Private Sub MyMissileStrike()
        'My missiles hits a shield
        'Copy the location to a bitmap
        Dim g As Graphics = CreateGraphics()
        'Reasons for changes:
        'See a missile go thru a shield and make it to 'top' screen
        'See a missile not make it thru the top of the shield
        'Hard to see all pixels removed
        'LineDraw is faster
        'Simple, add space to top of bitmap (in loops) so I'm working further down the screen than the missile
        'No need for extra large loops to get by (what is the max size?) 

        'in the bottom case where only a small portion hit then pass thru then this will be a complete solution

        'other Cases of the Missile passing thru:
        'A shield is partially destroyed at the bottom & still standing at the top and missile passes thru
        'This is covered by this change since now looking for partial hits anywhere on the shield

        Dim EndLoop As Integer
        Dim AddToTop As Integer = DamageZone
        Dim Lt, LtOnScreen As Point
        Dim SBmp As Bitmap
        Dim BreakLoop As Boolean = False
        Dim g2 As Graphics
        Dim sz As Size
        Dim FirstRow, LastRow As Integer
        'extend bottom too for hits not at the top edge of shield
        EndLoop = MissileHeight + DamageZone
        'extend the area onto the shield
        Lt = MyMissile
        Lt.Y -= AddToTop
        'if it goes above the shield extend less
        If Lt.Y < ShieldsTop Then AddToTop -= ShieldsTop - Lt.Y
        If Lt.Y + EndLoop > ShieldsBottom Then EndLoop = ShieldsBottom - Lt.Y + 1
        SBmp = New Bitmap(11, EndLoop)
        g2 = Graphics.FromImage(SBmp)
        BreakLoop = False

        'Create the bitmap image from a portion of the screen
        'size for the snapshot(what we do what the bitmap to see)
        sz.Height = EndLoop
        sz.Width = 11
        ' Shield damage exists only as pixels on the screen. CopyFromScreen reads back whatever is
        ' displayed at this spot, and that decides whether the shield was hit.
        LtOnScreen = PointToScreen(Lt)
        'grab the portion of the screen
        g2.CopyFromScreen(LtOnScreen.X - 3, LtOnScreen.Y, 0, 0, sz) 'copy from screen from (x,y) (0,0) to size
        'From the bottom up to the top search for an indication of an impact
        'Color it's looking for
        LastRow = EndLoop - 1
        ' Lt starts DamageZone pixels above the missile tip, so rows DamageZone to EndLoop - 1
        ' cover the missile itself. For a 3x12 missile that is rows 8 to 19 of a 20-row snapshot.
        ' The scan runs bottom-up over columns 3 to 7.
        FirstRow = DamageZone
        'bottom to top
        For Y1 As Integer = LastRow To FirstRow Step -1
            For X = 3 To 7
                Dim MyColor As Color = SBmp.GetPixel(X, Y1)
                If MyColor.ToArgb = -13369600 Then 'green
                    BreakLoop = True
                    Exit For
                End If
            Next
            If BreakLoop Then Exit For
        Next
        If BreakLoop Then

            'Replace with green later however I want to see the missles
            g2.FillRectangle(Brushes.Black, 3, 0, MissileWidth, EndLoop)
            Dim ix, iy As Integer
            ' 41 random black pixels in the side columns make the hole's edges ragged.
            For X As Integer = 0 To 40
                ix = Int(Rnd(1) * 6)
                If ix > 2 Then ix = ix + 5 'pick btwn: 0-2, 8-10
                iy = Int(Rnd(1) * EndLoop)
                SBmp.SetPixel(ix, iy, Color.Black)
            Next
            KillMissile()

            ' Drawn back at the snapshot's origin so the edited pixels line up with the shield on
            ' screen.
            g.DrawImage(SBmp, MyMissile.X - 3, Lt.Y)
        End If
        g.Dispose() : g2.Dispose() : SBmp.Dispose()
    End Sub
    Private Sub MoveMyMissile()
        UndrawRectangle(MyMissile.X, MyMissile.Y, MissileWidth, MissileHeight)
        MyMissile.Y = MyMissile.Y - 10
    End Sub
    Private Sub DrawMissile(ByVal MMLoc As Point) 'pic size is 3x12
        Dim g As Graphics
        g = CreateGraphics()
        g.DrawImage(MyMissileImage, MMLoc)
        g.Dispose()
    End Sub
    Private Sub DrawInvMissile(ByVal IMloc As Point) 'this is my image 3x12 90 deg turn
        Dim g As Graphics
        g = CreateGraphics()
        g.DrawImage(InvMissileImage, IMloc)
        g.Dispose()
    End Sub
    Private Sub MoveInvMissile(ByRef TheMissile As Point)
        'draw it in a new location
        'undraw it at the old loaction
        UndrawRectangle(TheMissile.X, TheMissile.Y, MissileWidth, MissileHeight)
        TheMissile.Y = TheMissile.Y + 10
        DrawInvMissile(TheMissile)
        If TheMissile.Y >= ScreenBottom Then
            'hit the bottom
            KillInvMissile(TheMissile)
        Else
            checkforcollision(TheMissile)
        End If
    End Sub
    Private Sub KillInvMissile(ByRef Amissile As Point)
        MissilesInFlight -= 1
        UndrawRectangle(Amissile.X, Amissile.Y, MissileWidth, MissileHeight)
        ' Slots are matched by equal coordinates, not by index, so any slot whose point matches is
        ' freed.
        If Amissile = Imissiles(0) Then
            M1Flying = False
        End If
        If Amissile = Imissiles(1) Then
            M2Flying = False
        End If
        If Amissile = Imissiles(2) Then
            M3Flying = False
        End If
        If Amissile = Imissiles(3) Then
            M4Flying = False
        End If
        If Amissile = Imissiles(4) Then
            M5Flying = False
        End If
    End Sub
    Private Sub checkforcollision(ByRef ThisMissile As Point)
        'skip while still processing death, must have two hits together
        If ThisMissile.X >= Cannon.X And ThisMissile.X < Cannon.X + CannonWidth - 1 And _
                    ThisMissile.Y + MissileHeight - 1 >= TopOfCannon And Not DeadTimer.Enabled Then
            ' DeadTimer stays enabled for the whole 3-second death sequence, so a second missile
            ' landing meanwhile costs no extra life.
            KillInvMissile(ThisMissile)
            IveBeenHit()
        ElseIf CheckShieldCollision(ThisMissile) Then
            MissileStrike(ThisMissile)
        End If
    End Sub
    Private Function CheckShieldCollision(ByRef TheMissile As Point) As Boolean
        'ignore X for the moment (next sub, MyMissileStrike for it = DamageZone
        'define the 2 xpoints and 1 Ypoint same as the effected rectabgle, layer the invisible over the visible,
        'if truw then go into my bitmap, lock onto and learn the pattern
        'Determine X1 & X2
        HitpointY = TheMissile.Y + MissileHeight - 1
        HitpointX1 = TheMissile.X
        HitpointX2 = TheMissile.X + MissileWidth - 1
        If HitpointY < ShieldsTop Then Return False
        If HitpointY > ShieldsBottom Then Return False
        'Instead of checking every combination fastest to determine first check the 'total range'
        If HitpointX2 < S1L Or HitpointX1 > S4R Then
            Return False
        End If
        ' Shields run left to right, so the first Case whose left edge HitpointX2 has passed names
        ' the only shield the missile can overlap. A missile in a gap falls through to False.
        Select Case HitpointX2
            Case Is >= S4L
                If HitpointX1 <= S4R Then Return True
            Case Is >= S3L
                If HitpointX1 <= S3R Then Return True
            Case Is >= S2L
                If HitpointX1 <= S2R Then Return True
            Case Is >= S1L
                If HitpointX1 <= S1R Then Return True
        End Select
        Return False
    End Function
    Private Function CheckMyMissileShieldCollision() As Boolean
        'ignore X for the moment (next sub, MyMissileStrike for it = DamageZone
        'define the 2 xpoints and 1 Ypoint same as the effected rectabgle, layer the invisible over the visible,
        'if truw then go into my bitmap, lock onto and learn the pattern
        'Determine X1 & X2 locating MyMissilehit
        MyHitpointY = MyMissile.Y
        MyHitpointX1 = MyMissile.X
        MyHitpointX2 = MyMissile.X + MissileWidth - 1
        If MyHitpointY > ShieldsBottom Then Return False
        If MyHitpointY + MissileHeight - 1 < ShieldsTop Then Return False
        'Instead of checking every combination fastest to determine first check the 'total range'
        If MyHitpointX2 < S1L Or MyHitpointX1 > S4R Then
            Return False
        End If
        Select Case MyHitpointX2
            Case Is >= S4L
                If MyHitpointX1 <= S4R Then Return True
            Case Is >= S3L
                If MyHitpointX1 <= S3R Then Return True
            Case Is >= S2L
                If MyHitpointX1 <= S2R Then Return True
            Case Is >= S1L
                If MyHitpointX1 <= S1R Then Return True
        End Select
        Return False
    End Function

    Private Sub MissileStrike(ByRef TheMissile As Point)
        'Copy the location to a bitmap
        Dim g As Graphics = CreateGraphics()
        ' Adds 4 to 16 pixels of damage depth for this hit, rounded to Integer.
        DamageZone2 = 4 + DamageZone * 1.5 * Rnd()
        Dim Lt, LtOnScreen As Point
        Dim SBmp As Bitmap
        Dim BreakLoop As Boolean = False
        Dim g2 As Graphics
        Dim sz As Size
        Dim FirstRow, LastRow, Deduct, EndLoop As Integer
        Dim Y1 As Integer

        ' The snapshot starts 3 pixels left of the missile and is 11 wide. The scan covers columns
        ' 3 to 7.
        Lt = New Point(TheMissile.X - 3, TheMissile.Y) 'single pixel height at the top of the missle (centered)
        'if top is in the shield area then nothing changes
        If TheMissile.Y < ShieldsTop Then
            'if the top of the missile is above the shield then move the pointer there
            'then the bitmap size doesn't change when actually larger then the missile bottom
            Lt.Y = ShieldsTop
        End If
        ' Deduct is zero or negative: it is how far the missile top sits above ShieldsTop.
        Deduct = 0 'deduction when above shield
        'Deduct the portion between the top of the missile until the top of the shield
        If TheMissile.Y < ShieldsTop Then Deduct = TheMissile.Y - ShieldsTop
        LtOnScreen = PointToScreen(Lt)
        'Returns the difference if any while Lt>= the ShieldsTop
        EndLoop = (TheMissile.Y + MissileHeight + DamageZone2) - ShieldsTop - 1 - Deduct


        'Watch for item too close to shield end to fit bitmap
        SBmp = New Bitmap(11, EndLoop) 'Width =11
        g2 = Graphics.FromImage(SBmp)
        BreakLoop = False
        sz.Height = EndLoop
        sz.Width = 11
        g2.CopyFromScreen(LtOnScreen.X, LtOnScreen.Y, 0, 0, sz) 'copy from screen from (x,y) (0,0) to size
        LastRow = EndLoop - DamageZone2 - 1
        FirstRow = 0
        ' Unlike MyMissileStrike, this scans top-down and stops at the first matching row, leaving
        ' the last DamageZone2 rows unscanned.
        For Y1 = FirstRow To LastRow 'top to middle =or= top to bottom
            For X = 3 To 7
                Dim MyColor As Color = SBmp.GetPixel(X, Y1)
                If MyColor.ToArgb = -13369600 Then 'green
                    BreakLoop = True
                    Exit For
                End If
            Next
            If BreakLoop Then Exit For
        Next
        'used to be exit loop at point of entry y1, but there could be 2 great circle radii circles
        If BreakLoop Then

            'Replace with green later however I want to see the missles
            g2.FillRectangle(Brushes.Black, 3, Y1, MissileWidth, MissileHeight - Deduct + DamageZone2)
            ' The erase starts at the matched row Y1, so the damage begins where the shield was
            ' first met.
            Dim ix, iy As Integer
            For X As Integer = 0 To 40
                ix = Int(Rnd(1) * 6)
                If ix > 2 Then ix = ix + 5 'pick btwn: 0-2, 8-10
                iy = Int(Rnd(1) * EndLoop) + Y1
                ' iy can run past the bitmap, so only rows inside it are chipped.
                If iy < EndLoop Then SBmp.SetPixel(ix, iy, Color.Black)
            Next
            g.DrawImage(SBmp, Lt.X, Lt.Y)
            KillInvMissile(TheMissile)
        End If

        g.Dispose() : g2.Dispose() : SBmp.Dispose()
    End Sub
    Private Sub IveBeenHit()
        'Check to see if the missile's within the shadow of a rectangle
        'Cannon erase
        'Timers turned off
        'Lives reduced by 1
        'Bases images updated
        'Pics with blast,

        BeenHit = True
        Lives -= 1
        Firing = False
        UpdateLivesImage()
        UndrawCannon(Cannon)
        Dim g As Graphics = CreateGraphics()
        g.DrawImage(CannonHit1, Cannon)

        CannonHitTimer.Enabled = True
        CannonHitTimer.Start()
        ' Only cannon movement, the march, enemy launches and the saucer wait stop. Missiles
        ' already in flight keep moving.
        InvTimer.Enabled = False
        CannonTimer.Enabled = False
        LaunchTimer.Enabled = False
        UFOtimer.Enabled = False
        ' After 3000 ms DeadTimer either resumes play or calls GameOver.
        DeadTimer.Enabled = True
        DeadTimer.Start()
        My.Computer.Audio.Play(My.Resources.explosion1, AudioPlayMode.Background)
        SoundPlayed = True
    End Sub
    Private Sub UndrawCannon(ByVal Cannon As Point)
        UndrawRectangle(Cannon.X, Cannon.Y, CannonWidth, CannonHeight)
    End Sub
    Private Function CheckMyMissileHit() As Boolean
        Dim ImgWidth, ImgHeight, Y As Integer
        Dim Hit As Boolean = False
        Dim loc As Point

        For Y = 0 To 4
            Select Case Y
                Case 0
                    ImgWidth = iR1.Width
                    ImgHeight = iR1.Height
                Case 1
                    ImgWidth = iR2.Width
                    ImgHeight = iR2.Height
                Case 2
                    ImgWidth = iR3.Width
                    ImgHeight = iR3.Height
                Case 3
                    ImgWidth = iR4.Width
                    ImgHeight = iR4.Height
                Case 4
                    ImgWidth = iR5.Width
                    ImgHeight = iR5.Height
            End Select
            For X As Integer = 0 To 9
                loc = Invaders(Y, X)
                ' A non-zero Y converts to True, so this tests that the invader is still alive.
                If loc.Y Then
                    If MyMissile.X + MissileWidth > loc.X And _
                       MyMissile.X < loc.X + ImgWidth And _
                       MyMissile.Y < loc.Y + ImgHeight And _
                       MyMissile.Y >= loc.Y Then
                        Hit = True
                        'Pop goes the Weasal here or in killmissile
                        ' Y = 0 is the dead marker. Every loop over Invaders skips a zero Y, so a
                        ' live invader must never be placed at Y = 0.
                        Invaders(Y, X).Y = 0
                        'clear this image, erase missile
                        UndrawRectangle(loc.X, loc.Y, ImgWidth, ImgHeight)
                        DrawPop(loc, ImgWidth, ImgHeight)
                        RemoveFromPossibleShooters(Y, X)
                        'kill missile
                        UndrawRectangle(MyMissile.X, MyMissile.Y, MissileWidth, MissileHeight)
                        ' Each kill shortens the march interval by 5%, rounded to Integer. For
                        ' example, 750 ms becomes 712, then 676.
                        InvTimer.Interval = InvTimer.Interval * 0.95
                        If SaucerFlying = False And BeenHit = False Then My.Computer.Audio.Stop() : My.Computer.Audio.Play(My.Resources.AlienHitSound, AudioPlayMode.Background) : SoundPlayed = True
                        Exit For
                    End If
                End If
            Next
            If Hit Then Exit For
        Next
        If Hit Then
            NumberOfALiens -= 1
            Select Case Y
                'Score: X10 bottom row to X50 top row
                Case 0
                    Score += 50
                Case 1
                    Score += 40
                Case 2
                    Score += 30
                Case 3
                    Score += 20
                Case 4
                    Score += 10
            End Select
            UpdateScore()
            If NumberOfALiens < 30 Then
                Looping = True
            End If
            ' These tests add up on every kill. With 9 invaders left the step grows by 1, with 5
            ' left by 2, and with 1 left by 3.
            If NumberOfALiens < 10 Then
                IncreaseInc()
            End If
            If NumberOfALiens < 6 Then
                IncreaseInc()
            End If
            If NumberOfALiens < 2 Then
                IncreaseInc()
            End If
            ' Only InvTimer stops here. LaunchTimer keeps ticking, but every column is -1 by now,
            ' so no invader fires during the pause.
            If NumberOfALiens = 0 Then
                Looping = False
                My.Computer.Audio.Stop()
                MarchPlayer.Stop()
                SoundPlayed = False
                'Pause & start new level
                InvTimer.Stop()
                NumberOfALiens = 50
                Level = Level + 1
                MaxMissiles += 1
                If MaxMissiles > 5 Then MaxMissiles = 5
                ' Level counts from 0, so the label shows Level + 1.
                ReadyLbl.Text = "Get ready for level " & (Level + 1).ToString
                ReadyLbl.Visible = True
                LevelTimer.Enabled = True
                LevelTimer.Start()

            End If
        End If
        Return Hit
    End Function
    Private Sub DrawPop(ByVal Where As Point, ByVal Awidth As Integer, ByVal Aheight As Integer)
        Dim PopLocation As Point
        ' Centres the pop image over the destroyed invader's box.
        PopLocation.X = Where.X + Awidth / 2 - Pop.Width / 2
        PopLocation.Y = Where.Y + Aheight / 2 - Pop.Height / 2
        PopBox.Location = PopLocation
        PopBox.Visible = True
        PopBox.Refresh()
        PopTimer.Enabled = True
        PopTimer.Start()
    End Sub
    Private Sub IncreaseInc()
        ' Grows the step's size while keeping its sign, so the current direction is kept.
        If Increment < 0 Then
            Increment -= 1
        Else
            Increment += 1
        End If
    End Sub
    Private Sub RemoveFromPossibleShooters(ByVal Row As Integer, ByVal Col As Integer)
        'Remove it from the array of possibleshooters
        'any before it if >.
        For X As Integer = 0 To 9
            ' Only the kill of a column's current shooter changes anything here. Kills higher up
            ' the column leave the entry alone.
            If PossibleShooters(X).X = Col And PossibleShooters(X).Y = Row Then
                'hit it - either remove it(one loop only) or on really fast cases of
                'popping 2 ways @ once remove both, akso replace with ones above
                PossibleShooters(X).Y = -1 'remove it
                ' Searches upward from the row above the kill for the next living invader. If none
                ' is found, the entry stays -1.
                Row = Row - 1
                If Row < 0 Then Exit For  'done check - truly destroyed the bottom row
                For RowY As Integer = Row To 0 Step -1
                    If Invaders(RowY, Col).Y Then 'found one above so replace it
                        PossibleShooters(X).Y = RowY
                        Exit For
                    End If
                Next
                Exit For 'Only one to care about which is the one destroyed
            End If
        Next
    End Sub
    Private Sub KillMissile()
        UndrawRectangle(MyMissile.X, MyMissile.Y, MissileWidth, MissileHeight)
        MyMissileFlying = False
    End Sub
    Private Sub LaunchTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaunchTimer.Tick
        ' MaxMissiles starts at 2 and rises by one per level to at most 5, matching the five flags
        ' M1Flying to M5Flying.
        If MissilesInFlight >= MaxMissiles Then Exit Sub
        ' Int(10 * Rnd()) gives 0 to 9, one of the ten columns.
        Dim Column As Integer = Int(10 * Rnd())
        ' An empty column skips this tick rather than trying another, so enemy fire thins as
        ' columns die.
        If PossibleShooters(Column).Y = -1 Then Exit Sub
        LaunchInvaderMissile(PossibleShooters(Column))
    End Sub

    Private Sub LaunchInvaderMissile(ByVal Shooter As Point)
        Dim ImgWidth, ImgHeight As Integer
        Dim Animg As Image = iR1
        Select Case Shooter.Y
            Case 0
                Animg = iR1
            Case 1
                Animg = iR2
            Case 2
                Animg = iR3
            Case 3
                Animg = iR4
            Case 4
                Animg = iR5
        End Select
        'Identify the location of the invader who launches
        ImgWidth = Animg.Width
        ImgHeight = Animg.Height
        Dim LaunchPoint As Point
        LaunchPoint = Invaders(Shooter.Y, Shooter.X) 'loc of invader
        'From that point fire, 
        LaunchPoint.X = LaunchPoint.X + ImgWidth / 2 - MissileWidth / 2 'start in center of an image
        LaunchPoint.Y = LaunchPoint.Y + ImgHeight 'start at bottom of the image
        'Draw a benign missle at the y bottom & x center
        If Not M1Flying Then
            ' The first free slot is used.
            Imissiles(0) = LaunchPoint
            M1Flying = True
        ElseIf Not M2Flying Then
            Imissiles(1) = LaunchPoint
            M2Flying = True
        ElseIf Not M3Flying Then
            Imissiles(2) = LaunchPoint
            M3Flying = True
        ElseIf Not M4Flying Then
            Imissiles(3) = LaunchPoint
            M4Flying = True
        ElseIf Not M5Flying Then
            Imissiles(4) = LaunchPoint
            M5Flying = True

        End If
        MissilesInFlight += 1
        ' LaunchPoint holds the same coordinates as the slot just filled, so KillInvMissile can still
        ' find that slot by comparing points. This catches a missile that starts already touching
        ' the cannon or a shield.
        checkforcollision(LaunchPoint)
        'Then allow that to move
    End Sub
    Private Sub InvaderMissileTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvaderMissileTimer.Tick
        'moves & draw it once for each one on the screen
        If M1Flying Then MoveInvMissile(Imissiles(0))
        If M2Flying Then MoveInvMissile(Imissiles(1))
        If M3Flying Then MoveInvMissile(Imissiles(2))
        If M4Flying Then MoveInvMissile(Imissiles(3))
        If M5Flying Then MoveInvMissile(Imissiles(4))
    End Sub

    Private Sub DeadTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeadTimer.Tick
        DeadTimer.Enabled = False
        BeenHit = False
        CannonHitTimer.Enabled = False
        ' IveBeenHit already decremented Lives, so 0 here means the last base is gone.
        If Lives > 0 Then
            UndrawRectangle(Cannon.X, Cannon.Y, CannonHit1.Width, CannonHit1.Height)
            DrawImage(Cannon.X, Cannon.Y, CannonImage)
            InvTimer.Enabled = True
            CannonTimer.Enabled = True
            MyMissileTimer.Enabled = True
            LaunchTimer.Enabled = True
            InvaderMissileTimer.Enabled = True
            UFOtimer.Enabled = True
        Else
            GameOver()
        End If

    End Sub

    Private Sub LevelTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LevelTimer.Tick
        ReadyLbl.Visible = False
        ' StartGame rebuilds the wave and shields. Score, Lives, Level and MaxMissiles carry over.
        StartGame() 'sets to false
    End Sub


    Private Sub CannonHitTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CannonHitTimer.Tick
        ' Static keeps ShowHit2 between ticks, so the two hit images alternate every 250 ms.
        Static ShowHit2 As Boolean = True
        If ShowHit2 Then
            'sub diff between the two if bigger
            UndrawRectangle(Cannon.X, Cannon.Y, CannonHit1.Width, CannonHit1.Height)
            DrawImage(Cannon.X, Cannon.Y, CannonHit2)
        Else
            UndrawRectangle(Cannon.X, Cannon.Y, CannonHit2.Width, CannonHit2.Height)
            DrawImage(Cannon.X, Cannon.Y, CannonHit1)
        End If
        ShowHit2 = Not ShowHit2
    End Sub

    Private Sub UFOtimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Sub New registers this handler. SetUFOtimer arms the next wait once this saucer is gone.
        UFOtimer.Enabled = False
        UFOtimer.Stop()
        ' The saucer crosses between the score line and the formation's TopLine of 70.
        Saucer = New Point(ScreenLeft - Border, 40)
        SaucerFlying = True
        My.Computer.Audio.Stop()
        My.Computer.Audio.Play(My.Resources.Saucer1, AudioPlayMode.Background)
        SoundTimer.Enabled = True
        SoundTimer.Start()
        UFOmoveTimer.Enabled = True
        UFOmoveTimer.Start()
    End Sub

    Private Sub UFOmoveTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UFOmoveTimer.Tick
        UndrawRectangle(Saucer.X, Saucer.Y, SaucerImage.Width, SaucerImage.Height)
        Saucer.X = Saucer.X + 8 'if it changed directions just change this.
        Dim g As Graphics = CreateGraphics()
        g.DrawImage(SaucerImage, Saucer)
        g.Dispose()
        ' The saucer moves 8 pixels per 54 ms tick. Once past ScreenRight + Border it is cleared
        ' and the next wait begins.
        If Saucer.X > ScreenRight + Border Then
            UFOmoveTimer.Enabled = False
            UFOmoveTimer.Stop()
            UndrawRectangle(Saucer.X, Saucer.Y, SaucerImage.Width, SaucerImage.Height)
            SetUFOtimer()
        End If
    End Sub
    Private Sub SetUFOtimer()
        'interval bwteen 10000 & 50000
        UFOtimer.Interval = 1000 * Int(10 + 40 * Rnd())
        ' Int(10 + 40 * Rnd()) is 10 to 49, so the wait before the next saucer is 10 to 49
        ' seconds.
        UFOtimer.Enabled = True
        UFOtimer.Start()
    End Sub

    Private Sub UFOhitTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UFOhitTimer.Tick
        ' The score image is erased using the Threehundred image's size, whichever value was
        ' shown.
        UndrawRectangle(Saucer.X, Saucer.Y, My.Resources.Threehundred.Width, My.Resources.Threehundred.Height)
        UFOhitTimer.Enabled = False
        UFOhitTimer.Stop()
        UFOmoveTimer.Enabled = False
        UFOmoveTimer.Stop()
        SetUFOtimer()
    End Sub
    Private Sub CheckIfSaucerHit()
        If UFOmoveTimer.Enabled = False Then Exit Sub

        'Check top, bottom, lefft and right

        If MyMissile.X + MissileWidth - 1 < Saucer.X Or MyMissile.X > Saucer.X + SaucerImage.Width - 1 Then Exit Sub
        If MyMissile.Y > Saucer.Y + SaucerImage.Height Then Exit Sub
        If MyMissile.Y + MissileHeight < Saucer.Y Then Exit Sub
        ' Int(3 * Rnd() + 1) is 1 to 3, choosing 100, 200 or 300 points.
        Dim Points As Integer = Int(3 * Rnd() + 1)
        UndrawRectangle(Saucer.X, Saucer.Y, SaucerImage.Width, SaucerImage.Height)
        Dim g As Graphics = CreateGraphics()
        If BeenHit = False Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(My.Resources.AlienHitSound, AudioPlayMode.Background)
        End If
        SoundPlayed = True
        SaucerFlying = False
        If SoundTimer.Enabled Then
            SoundTimer.Enabled = False : SoundTimer.Stop()
        End If
        KillMissile()
        Select Case Points
            Case 1
                Score += 100
                g.DrawImage(My.Resources.OneHundred, Saucer)
            Case 2
                Score += 200
                g.DrawImage(My.Resources.TwoHundred, Saucer)
            Case 3
                Score += 300
                g.DrawImage(My.Resources.Threehundred, Saucer)
        End Select
        UFOhitTimer.Enabled = True
        UFOhitTimer.Start()
        UFOmoveTimer.Enabled = False
        UFOmoveTimer.Stop()
        UpdateScore()
    End Sub
    Private Sub UpdateScore()
        ScoreLbl.Text = Score.ToString()
        ' The extra life is given once, when the score first goes above 5000. Lives start at 3, so
        ' they never exceed 4, the highest case UpdateLivesImage draws.
        If Score > 5000 And BonusAchieved = False Then
            BonusAchieved = True
            Lives = Lives + 1
            UpdateLivesImage()
        End If
    End Sub
    Private Sub StartGameTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartGameTimer.Tick
        StartGameTimer.Stop()
        StartGameTimer.Enabled = False
        StartGame()
    End Sub
    Private Sub SoundTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoundTimer.Tick
        SoundTimer.Enabled = False
        SoundTimer.Stop()
        SaucerFlying = False
        SoundPlayed = True
    End Sub
    Private Sub PopTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopTimer.Tick
        'Undraw the pop
        PopBox.Visible = False
        PopTimer.Enabled = False
        PopTimer.Stop()
    End Sub
    Private Sub ScreetchTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScreetchTimer.Tick
        'stop the screeching sound after X secons
        If SaucerFlying = False And SoundPlayed = False Then
            ' Stops the march every 10 seconds unless something else has set SoundPlayed. Setting
            ' it here makes the next InvTimer tick restart the loop.
            MarchPlayer.Stop()
            SoundPlayed = True
        End If
    End Sub
End Class 'From
