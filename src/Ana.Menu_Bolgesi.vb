Imports System.Data.SqlClient
Imports EyazWorks
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Columns
Imports ELisansExtensions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Drawing
Imports System.Globalization.CultureInfo
Imports System.Security
Imports ELisansController
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.Data.Sql
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Ana
    Inherits System.Windows.Forms.Form

#Region "Menü"
#End Region
End Class
