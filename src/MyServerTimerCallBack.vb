Imports TELTANORSystem.TELTANORNetBase

''' <summary>
''' The program's server timer callback. Nothing in the program handles its notices.
''' </summary>
Public Class MyServerTimerCallBack
    Implements ITELTANORServerTimerCallBack
End Class
