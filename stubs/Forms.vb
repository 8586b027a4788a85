' Stand-in for the outside framework's window and controls: plain Windows Forms types with only
' the members that Form1 sets.
Namespace MicroFour.StrataFrame.UI.Windows.Forms

    Public Class StandardForm
        Inherits System.Windows.Forms.Form
    End Class

    Public Class Button
        Inherits System.Windows.Forms.Button

        Public Property ParentContainer As System.Windows.Forms.ContainerControl
    End Class

    Public Class Label
        Inherits System.Windows.Forms.Label

        Public Property ParentContainer As System.Windows.Forms.ContainerControl
        Public Property IgnoreManageReadOnlyState As Boolean
    End Class
End Namespace
