''' <summary>
''' Holds program-wide shared state: a public score, plus images read from project resources when
''' the module is first used, set as two left and two right images for each of five rows and one
''' each for the saucer and both missile kinds.
''' </summary>
Module Module1
    ''' <summary>
    ''' Starts at the Int32 default of zero, and any code can read or change it.
    ''' </summary>
    Public Score As Int32

    Public Row1Left1 As Image = My.Resources.BeerLeft1
    Public Row1Left2 As Image = My.Resources.BeerLeft2
    Public Row1Right1 As Image = My.Resources.BeerRight1
    Public Row1Right2 As Image = My.Resources.BeerRight2

    Public Row2Left1 As Image = My.Resources.GolfLeft1
    Public Row2Left2 As Image = My.Resources.GolfLeft2
    Public Row2Right1 As Image = My.Resources.GolfRight1
    Public Row2Right2 As Image = My.Resources.GolfRight2

    Public Row3Left1 As Image = My.Resources.carLeft
    Public Row3Left2 As Image = My.Resources.CarLeft2
    Public Row3Right1 As Image = My.Resources.carRight
    Public Row3Right2 As Image = My.Resources.CarRight2

    ''' <summary>
    ''' Row four gives left and right the same two images, so its look doesn't change with
    ''' direction.
    ''' </summary>
    Public Row4Left1 As Image = My.Resources.TV2a
    Public Row4Left2 As Image = My.Resources.TV2b
    Public Row4Right1 As Image = My.Resources.TV2a
    Public Row4Right2 As Image = My.Resources.TV2b

    Public Row5Left1 As Image = My.Resources.BogLeft
    Public Row5Left2 As Image = My.Resources.BogLeft2
    Public Row5Right1 As Image = My.Resources.Bog
    Public Row5Right2 As Image = My.Resources.BogLRight2

    Public SaucerImage As Image = My.Resources.CarSaucer
    Public MyMissileImage As Image = My.Resources.MyMissile
    Public InvMissileImage As Image = My.Resources.InvaderBomb
End Module
