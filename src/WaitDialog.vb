''' <summary>
''' An empty form, shown by SelectServerForm just before its dialog returns OK.
''' </summary>
Public Class WaitDialog

End Class
