' Defines a Windows Forms form whose fields hold eyaz grids, DevExpress charts, panels, combo
' boxes, a check box and two eyaz time boxes. The constructor runs InitializeComponent, and
' Dispose releases the components container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Rapor_Grafik
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events with Handles clauses.
    ''' </summary>
    Friend WithEvents XGrid14 As eyaz.XGrid
    Friend WithEvents SplitContainer10 As SplitContainer
    Friend WithEvents XGrid15 As eyaz.XGrid
    Friend WithEvents XGrid16 As eyaz.XGrid
    Friend WithEvents ChartControl4 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents CB_IS_SUBE As ComboBox
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TabPage11 As TabPage
    Friend WithEvents Panel6 As Panel
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents CBM_StkTur As eyaz.CbMs
    Friend WithEvents Label11 As Label
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents TbSaat2 As eyaz.TBSaat
    Friend WithEvents TbSaat1 As eyaz.TBSaat
    Friend WithEvents CB_Doviz As ComboBox

    Private Fark As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose call, not on the
            ' finalizer path, and the null check covers a form that never created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Form cleanup still runs if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
