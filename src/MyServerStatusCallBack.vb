Imports TELTANORSystem.TELTANORNetBase

''' <summary>
''' The program's client/server status callback. Nothing in the program handles its notices.
''' </summary>
Public Class MyServerStatusCallBack
    Implements ITELTANORServerStatusCallBack
End Class
