Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.Utils.Frames
Imports System.Data.SqlTypes
Imports DevExpress.XtraEditors

Partial Public Class DEPO_TRANS
    Inherits System.Windows.Forms.Form
End Class
