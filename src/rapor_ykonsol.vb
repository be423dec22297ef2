' Declares the rapor_ykonsol form class with a designer component container and two private
' eyaz.XGrid fields.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.Tile
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.BandedTile
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports DevExpress.XtraCharts.UI
Imports eyaz
Imports DevExpress.Utils.Desktop

Partial Public Class rapor_ykonsol
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Starts as Nothing, and any member access before it is assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Private DG8_YAVRU As eyaz.XGrid
    ''' <summary>
    ''' Private like DG8_YAVRU, so only members of rapor_ykonsol can reach it.
    ''' </summary>
    Private DG10_YAVRU As eyaz.XGrid
End Class
