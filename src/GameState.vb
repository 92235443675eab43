''' <summary>
''' Module-level fields that any code in the program can read and change, holding scores, level,
''' counts and position values.
''' </summary>
Public Module GameState
    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so this holds ten rows of two strings.
    ''' </summary>
    Public HiScore(9, 1) As String
    Public Now_Score As Integer
    Public Level As Integer
    ''' <summary>
    ''' The upper bound of 1 gives two counters, at indices 0 and 1.
    ''' </summary>
    Public Verdicts(1) As Integer
    Public Max_rensa As Integer
    Public closefg As Integer
    Public Pos_top As Integer
    Public Pos_left As Integer
End Module
