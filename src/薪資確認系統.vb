''' <summary>
''' Declares 薪資確認系統 with an empty body; the main window's Button3 opens it.
''' </summary>
Public Class 薪資確認系統

End Class
