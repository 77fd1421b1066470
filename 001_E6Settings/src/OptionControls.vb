' The other option controls that frmMain and AppUtils name. The form holds none of them; each keeps
' the list of its pending changes that the close prompt and Shift+C count.
Namespace OptionGUI
    Public Class OptionGUI
        Inherits UserControl
        Public Shared Changes As New List(Of String)
    End Class
End Namespace

Namespace ImageOptionGUI
    Public Class ImageOptionGUI
        Inherits UserControl
        Public Shared Changes As New List(Of String)
    End Class
End Namespace

Namespace OptionSliderGUI
    Public Class OptionSliderGUI
        Inherits UserControl
        Public Shared Changes As New List(Of String)
    End Class
End Namespace

Namespace PicSelectGUI
    Public Class PicSelectGUI
        Inherits UserControl
        Public Shared Changes As New List(Of String)
    End Class
End Namespace
