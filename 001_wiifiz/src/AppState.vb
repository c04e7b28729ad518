''' <summary>
''' Holds settings, calibration factors and coordinate values as public module fields, so all code
''' in the project shares one copy of this state.
''' </summary>
Module AppState
    Public nyelv As String = ""
    Public open As Boolean = False
    Public sensor As String = "a"
    Public calib As Boolean = False
    Public MeasureScaleX As Single = 1.0
    Public MeasureScaleY As Single = 1.0
    Public BiasX As Single = 0.0
    Public BiasY As Single = 0.0
    Public megys As String = "m/s2"
    Public tipus As String = "a"
    Public fopen_nev As String = ""
    Public OriginX As Integer
    Public OriginY As Integer
    Public EndX As Integer
    Public EndY As Integer
    Public ScaledOriginX As Single
    Public ScaledOriginY As Single
    Public ScaledEndX As Single
    Public ScaledEndY As Single

    ''' <summary>
    ''' An upper bound of 500 gives 501 elements (indexes 0 to 500), and with no As clause each
    ''' element is an Object.
    ''' </summary>
    Public lng_tomb(500)
    Public msg(500)
End Module
