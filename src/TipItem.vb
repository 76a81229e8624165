' Public fields with no behavior: isnotdel and isLunarCalendar start False, and the other fields
' stay Nothing or 0 until a caller sets them.
Public Class TipItem
    Public tipssort As Integer
    Public name As String
    Public tipstext As String
    Public tipstime As String
    Public tipsfoward As Integer
    Public isvalid As String
    Public tipstype As Integer
    Public tipsmusic As String
    Public tipstempmusic As String
    Public tipsmusictype As Integer
    Public isnotdel As Boolean = False
    Public isLunarCalendar As Boolean = False
End Class
