''' <summary>
''' Table layout panel painted double-buffered, so that it does not flicker while its inputs change.
''' </summary>
Public Class UTableLayoutPanelNoFlicker
    Inherits System.Windows.Forms.TableLayoutPanel

    Public Sub New()
        MyBase.New()
        DoubleBuffered = True
    End Sub

End Class
