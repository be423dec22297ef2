' Designer-generated part of a Windows form, adding public Boolean flags other code can read or
' set, plus private per-form fields.
Imports MySql.Data.MySqlClient
Imports eyaz
Imports Microsoft.VisualBasic
Imports EyazWorks
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CEKSENBOMAS
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public SW As Boolean
    Public TAB_IZIN As Boolean

    ''' <summary>
    ''' A class-level Dim makes these fields private to the form.
    ''' </summary>
    Dim islemCS As String
    Dim onaylauyar As Boolean
End Class
