''' <summary>
''' The touch pad that frmCheckOut's btnTouchPad opens. That button is hidden, so nothing reaches this
''' form: it is only the plain form the call needs.
''' </summary>
Public Class frmTouchPad
    Inherits System.Windows.Forms.Form
End Class
