Imports Excel = Microsoft.Office.Interop.Excel
Module Module1
    Public mat(5, 11, 11) As Integer
    Public year_max As Integer
    Public mytb(1, 2160) As String
    Public F2P(29, 3) As String
    ''' <summary>
    ''' Bounds are inclusive, giving 31 blocks, each shaped like mat (6 by 12 by 12).
    ''' </summary>
    Public mat_sim(30, 5, 11, 11) As Integer
End Module
