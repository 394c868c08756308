' Declares the designer-generated part of a partial Windows Forms form class, holding only a
' component container field.
Imports System.ComponentModel
Imports FSUIPC
Imports Newtonsoft.Json.Linq
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmMain
    Inherits Form
#Region "Components"

    ''' <summary>
    ''' Not assigned here, so it stays Nothing until other code sets it.
    ''' </summary>
    Private components As IContainer
#End Region
End Class
