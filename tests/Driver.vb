Imports System.Reflection
Imports System.Threading.Thread

''' <summary>
''' Shows the program's forms on the screen and reaches their Private members and handlers by
''' reflection, so that the tests run the program's own code as the program joins it.
''' </summary>
Module Driver
    Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Sub New()
        ' Mono keeps user settings under these folders: the tests never touch the user's own table.
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "MyInvaders.Tests")
        If IO.Directory.Exists(Folder) Then IO.Directory.Delete(Folder, True)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Folder)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Folder)
    End Sub

    ReadOnly Property Table As MyInvaders.My.MySettings
        Get
            Return MyInvaders.My.MySettings.Default
        End Get
    End Property

    Function GetField(ByVal Target As Object, ByVal Name As String) As Object
        Return Target.GetType.GetField(Name, Members).GetValue(Target)
    End Function

    Sub SetField(ByVal Target As Object, ByVal Name As String, ByVal Value As Object)
        Target.GetType.GetField(Name, Members).SetValue(Target, Value)
    End Sub

    Function Invoke(ByVal Target As Object, ByVal Name As String, ByVal ParamArray Args() As Object) As Object
        Return Target.GetType.GetMethod(Name, Members).Invoke(Target, Args)
    End Function

    ''' <summary>Raises the timer's Tick event, as the timer itself does when it fires.</summary>
    Sub Tick(ByVal Timer As Timer, Optional ByVal Times As Integer = 1)
        For N As Integer = 1 To Times
            Invoke(Timer, "OnTick", EventArgs.Empty)
        Next
    End Sub

    Sub Key(ByVal Game As Form1, ByVal Code As Keys, ByVal Down As Boolean)
        Invoke(Game, If(Down, "OnKeyDown", "OnKeyUp"), New KeyEventArgs(Code))
    End Sub

    ''' <summary>Runs the message loop for the given time, so that shown forms paint and timers fire.</summary>
    Sub Pump(ByVal Milliseconds As Integer)
        Dim Clock As Stopwatch = Stopwatch.StartNew
        Do
            Application.DoEvents()
            Sleep(5)
        Loop While Clock.ElapsedMilliseconds < Milliseconds
    End Sub

    ''' <summary>
    ''' Waits on the message loop until StartGame has run on the shown game window, then stops its
    ''' timers so that the test alone decides which of them ticks.
    ''' </summary>
    Sub AwaitStart(ByVal Game As Form1)
        Dim Clock As Stopwatch = Stopwatch.StartNew
        Do Until CBool(GetField(Game, "ReadyToDrawShields")) Or Clock.ElapsedMilliseconds > 5000
            Pump(10)
        Loop
        For Each Part As Object In CType(GetField(Game, "components"), ComponentModel.IContainer).Components
            If TypeOf Part Is Timer Then CType(Part, Timer).Stop()
        Next
    End Sub

    Function NewGame() As Form1
        Dim Game As New Form1
        Game.Show()
        AwaitStart(Game)
        Return Game
    End Function

    Function Invaders(ByVal Game As Form1) As Point(,)
        Return CType(GetField(Game, "Invaders"), Point(,))
    End Function

    ''' <summary>Puts the player's missile just below an invader and lets MyMissileTimer move it up.</summary>
    Sub Shoot(ByVal Game As Form1, ByVal Row As Integer, ByVal Column As Integer)
        Dim Target As Point = Invaders(Game)(Row, Column)
        SetField(Game, "MyMissile", New Point(Target.X + 10, Target.Y + 25))
        SetField(Game, "MyMissileFlying", True)
        Tick(Game.MyMissileTimer)
    End Sub

    ''' <summary>Shoots invaders in order, ten to a row from the top left: kills First to Last.</summary>
    Sub ShootInOrder(ByVal Game As Form1, ByVal First As Integer, ByVal Last As Integer)
        For Kill As Integer = First To Last
            Shoot(Game, Kill \ 10, Kill Mod 10)
        Next
    End Sub

    Sub CloseAll()
        For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList
            Open.Close()
        Next
    End Sub

    Function ReadScreen(ByVal Form As Form, ByVal Area As Rectangle) As Bitmap
        Dim Shot As New Bitmap(Area.Width, Area.Height)
        Using G As Graphics = Graphics.FromImage(Shot)
            G.CopyFromScreen(Form.PointToScreen(Area.Location), Point.Empty, Area.Size)
        End Using
        Return Shot
    End Function

    Function OpenSplash() As Splash
        Return Application.OpenForms.OfType(Of Splash).SingleOrDefault
    End Function
End Module
