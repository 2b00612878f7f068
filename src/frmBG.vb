' The dark backdrop shown behind frmCustom during a custom-area capture; it has no logic of its own.
Public Class frmBG

End Class
