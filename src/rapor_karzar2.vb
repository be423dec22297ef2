' Declares the designer half of a form holding two panels and a flag; the constructor builds its
' controls, and disposal releases its component container before the base form.
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rapor_karzar2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Starts False and is not read or changed in this file.
    ''' </summary>
    Dim TAB_IZIN As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
