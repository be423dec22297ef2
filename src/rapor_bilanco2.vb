Imports EyazWorks
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rapor_bilanco2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Dim at class level is Private, so only this class, including its other partial files, can
    ''' reach these fields. Each form instance starts with False and 0.
    ''' </summary>
    Dim TAB_IZIN As Boolean = False
    Dim SecGrid As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched; code placed ahead of it
    ''' would find the controls still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' components stays Nothing when the designer created no non-control components, so it
            ' is checked first. It is only disposed when called from Dispose(), not from the
            ' finalizer, because managed objects must not be touched during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on both paths so the window handle and child controls are always released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
