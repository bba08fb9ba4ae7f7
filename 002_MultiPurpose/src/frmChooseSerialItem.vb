''' <summary>
''' Partial class; the designer file sets its size, centring and disposal.
''' </summary>
Public Class frmChooseSerialItem

End Class
