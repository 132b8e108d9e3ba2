' Declares the component container and a publicly accessible tooltip for the DefLogsDt Windows
' form.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class DefLogsDt
    Inherits System.Windows.Forms.Form
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Public, so code outside this form can set tooltip text.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
End Class
