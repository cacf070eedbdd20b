''' <summary>
''' Placeholder: MDIMain opens this form from a toolbar button that its designer keeps hidden, and
''' no code of the form was ever written, so it stays a plain empty window.
''' </summary>
Public Class frmPontrenSantriWajar
    Inherits System.Windows.Forms.Form
End Class
