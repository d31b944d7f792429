Option Strict Off
Option Explicit On

Module basKaniPass
    ''' <summary>
    ''' The integers start at 0 and the strings at "", so none of them is ever Nothing.
    ''' </summary>
    Public intFreeDay As Integer
    Public strProductID1 As String = ""
    Public strProductID2 As String = ""
    Public intPassHoushiki As Integer
    Public strMemberHP As String = ""
    Public intUserComplet As Integer = -1 '-1=終了、0=試用中、1=登録済み
End Module
