''' <summary>
''' Looks up fixed pixel coordinates for a named control on a named form. The constructor runs the
''' lookup at once, and the results are read through XPosition and YPosition.
''' </summary>
Public Class PositionControls
   Private _XPosition As Int32
   Public Property XPosition() As Int32
      Get
         Return _XPosition
      End Get
      Set(ByVal Value As Int32)
         _XPosition = Value
      End Set
   End Property


   Private _YPosition As Int32
   Public Property YPosition() As Int32
      Get
         Return _YPosition
      End Get
      Set(ByVal Value As Int32)
         _YPosition = Value
      End Set
   End Property


   Sub New(ByVal formName As String, ByVal controlName As String)
      GetPosition(formName, controlName)
   End Sub


   Sub GetPosition(ByVal formName As String, ByVal controlName As String)
      ' Only btnOK and btnClose on frmSplash are matched; for a new instance, any other pair
      ' leaves both positions at zero.
      Select Case formName
         Case "frmSplash"
            If controlName = "btnOK" Then
               XPosition = 279
               YPosition = 205
            ElseIf controlName = "btnClose" Then
               XPosition = 367
               YPosition = 205
            End If
      End Select

   End Sub

End Class
