' Declares part of the partial form class Ana: a public title constant and the Friend WithEvents
' fields that hold its menu items, separators, buttons, panels, labels, link labels, a timer and a
' tooltip. Because the fields are declared WithEvents, any part of the class can attach handlers
' to these controls with Handles clauses. Assigning a new object to one of these fields moves
' those handlers to the new object. The Imports bring database, reporting and DevExpress
' namespaces into scope for this file only, because Visual Basic Imports are file-scoped. No
' procedures are declared here, so every field stays Nothing until something assigns it.
Imports System.Data.OleDb
Imports System.Data.Sql
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Threading
Imports System.Array
Imports FastReport
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraNavBar
Imports DevExpress.LookAndFeel
Imports DevExpress.Skins
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports ELisansExtensions
Imports ELisansController
Imports DevExpress.XtraTreeList.Menu
Imports DevExpress.XtraTreeList.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraTreeList.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraCharts

Partial Public Class Ana
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' A Const is implicitly Shared, so it is read as Ana.Baslik without an instance. With no As
    ''' clause, its type comes from the literal, which makes it String. Callers compile the value
    ''' in, so code that uses it must be rebuilt after a change.
    ''' </summary>
    Public Const Baslik = "[Ticari Set]  Ornek Bilisim Ltd."
    ''' <summary>
    ''' These menu fields sit outside the designer region but follow the same pattern. They are
    ''' Friend so other types in the assembly can reach them, and WithEvents so Handles clauses can
    ''' hook their Click events.
    ''' </summary>
    Friend WithEvents MenuItem358 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem359 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem360 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Some fields carry the MenuItem prefix but are ToolStripSeparator, not ToolStripMenuItem.
    ''' Check the declared type before casting: DirectCast of a separator to ToolStripMenuItem
    ''' throws InvalidCastException.
    ''' </summary>
    Friend WithEvents MenuItem98 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem144 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem361 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem362 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem363 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem96 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Button19 is a plain Windows Forms Button, while Button1 through Button15 are DevExpress
    ''' SimpleButton. Their properties and look-and-feel settings differ, so code that styles the
    ''' buttons cannot treat Button19 the same way.
    ''' </summary>
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents MenuItem364 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem366 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem368 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem369 As System.Windows.Forms.ToolStripMenuItem
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Components such as timers and tooltips can be added to this container so that they are
    ''' disposed together with it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PB_AC As System.Windows.Forms.PictureBox
    Friend WithEvents PB_KAPA As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel30 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread. Tick handlers can therefore update
    ''' controls directly without Invoke, but a slow handler blocks the form while it runs.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MESAJVAR As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel31 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These SimpleButton fields take their appearance from the DevExpress look-and-feel and skin
    ''' settings, whose namespaces are imported above.
    ''' </summary>
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button15 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' One ToolTip component serves many controls, each registered with its own text through
    ''' SetToolTip. Changing this single instance's delays or style therefore affects every control
    ''' that uses it.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents L_USER_ADI As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its name, PictureBox1 is declared as a Panel. It has no Image property, so any image
    ''' must come from properties Panel does have, such as BackgroundImage.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Splitter resizes the control docked against it just ahead of it in docking order.
    ''' Reordering controls in the container can therefore change which panel a drag resizes.
    ''' </summary>
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    ''' <summary>
    ''' Menu items and separators are declared separately from the menus that contain them. The
    ''' order of these fields says nothing about the on-screen order of the menu entries.
    ''' </summary>
    Friend WithEvents MenuItem125 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem131 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem168 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem126 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem181 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem182 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem203 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem259 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem260 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem261 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem140 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem79 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem62 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem59 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem108 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem60 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem43 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem190 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem191 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem136 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem68 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem145 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem170 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem146 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem44 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem171 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem158 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem195 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem226 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem231 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem267 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem142 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem57 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem67 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem185 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem186 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem227 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem242 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem245 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem69 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem70 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem71 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem248 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem147 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem83 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Renaming any field here breaks every Handles clause and reference that names it, because
    ''' WithEvents binding is resolved by field name at compile time.
    ''' </summary>
    Friend WithEvents MenuItem84 As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
