''' <summary>
''' Empty form; other forms show it while they work and close it afterwards.
''' </summary>
Public Class frmAguarde

End Class
