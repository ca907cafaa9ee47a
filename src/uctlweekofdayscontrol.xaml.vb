Option Explicit On

Partial Public Class uctlWeekOfDaysControl

End Class
