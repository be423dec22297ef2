' Lets the user pick a price list for one customer and reports the choice through the form's Tag.
' Cari_Id must be set before the form loads, because the Load handler builds the grid columns and
' then calls Bul, which uses it to filter the lists. Bul fetches the price lists tied directly to
' that customer, plus those sharing the customer's non-empty account group. The three buttons each
' store a result code in Tag and hide the form instead of closing it, so the form object and its
' Tag remain available afterwards.
Imports eyaz.eyazdll4

Public Class FListe_Y
    ''' <summary>
    ''' Identifies the customer whose price lists are shown, and is matched against flistem.a_c_id.
    ''' </summary>
    Public Cari_Id As Long

    Private Sub B_Sec_Click(sender As Object, e As EventArgs) Handles B_Sec.Click
        ' "1" marks a confirmed selection; the other buttons use "-1" and "0".
        Me.Tag = "1"
        Me.Visible = False
    End Sub

    Private Sub B_Bos_Click(sender As Object, e As EventArgs) Handles B_Bos.Click
        Me.Tag = "-1"
        Me.Visible = False
    End Sub


    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Me.Tag = "0"
        Me.Visible = False
    End Sub

    Private Sub FListe_Y_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim FntDgv As New Font("Arial", 10, FontStyle.Bold)

        ' The fourth argument of each column matches a name the query in Bul returns, including
        ' the aliases Sube_Adi, C_Kod and C_Adi.
        DGV1.X_Kolon_Ekle("T", 0, "Liste Id", "a_id", 10, 12, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FntDgv)
        DGV1.X_Kolon_Ekle("T", 1, "Fiyat Listesi Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FntDgv)
        DGV1.X_Kolon_Ekle("T", 2, "Fiyat Listesi Adı", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FntDgv)
        DGV1.X_Kolon_Ekle("T", 3, "Şube Id", "a_subeid", 10, 12, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FntDgv)
        DGV1.X_Kolon_Ekle("T", 4, "Şube Adı", "Sube_Adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FntDgv)
        DGV1.X_Kolon_Ekle("T", 5, "Liste Notu", "a_not", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FntDgv)
        DGV1.X_Kolon_Ekle("T", 6, "Başlama Tarihi", "a_btarih", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FntDgv)
        DGV1.X_Kolon_Ekle("T", 7, "Bitiş tarihi", "a_starih", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FntDgv)
        DGV1.X_Kolon_Ekle("T", 8, "Aktif/Pasif", "a_durum", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FntDgv)
        DGV1.X_Kolon_Ekle("T", 9, "Cari Hesap Grubu", "a_hgrp", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FntDgv)
        DGV1.X_Kolon_Ekle("T", 10, "Açık/Kapalı", "a_ak", 80, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FntDgv)
        DGV1.X_Kolon_Ekle("T", 11, "Cari Kodu", "C_Kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FntDgv)
        DGV1.X_Kolon_Ekle("T", 12, "Cari Adı", "C_Adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FntDgv)

        DGV1.X_Tasarim_Yukle()

        ' Runs after the columns and layout are set up, so the bound table fills the existing
        ' columns.
        Bul()
    End Sub

    Public Sub Bul()

        Dim SQLStr As String = ""
        Dim SQLTbl As New DataTable

        Dim Hgrp As String = ""

        ' Reads the customer's a_hgrp value by its a_id, used below as the account-group match.
        Hgrp = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_hgrp", Cari_Id)

        SQLStr = ""
        SQLStr = "SELECT "
        SQLStr &= " " & KUL.tfrm & "flistem.a_id, "
        SQLStr &= " " & KUL.tfrm & "flistem.a_kod, "
        SQLStr &= " " & KUL.tfrm & "flistem.a_adi, "
        SQLStr &= " " & KUL.tfrm & "flistem.a_subeid, "
        SQLStr &= " " & KUL.tfrm & "sube.a_adi AS Sube_Adi, "
        SQLStr &= " " & KUL.tfrm & "flistem.a_not, "
        SQLStr &= " " & KUL.tfrm & "flistem.a_btarih, "
        SQLStr &= " " & KUL.tfrm & "flistem.a_starih, "
        SQLStr &= " " & KUL.tfrm & "flistem.a_durum, "
        SQLStr &= " " & KUL.tfrm & "flistem.a_hgrp, "
        SQLStr &= " " & KUL.tfrm & "flistem.a_ak, "
        SQLStr &= " " & KUL.tfrm & "cari.a_kod As C_Kod, "
        SQLStr &= " " & KUL.tfrm & "cari.a_adi As C_Adi "
        ' Left outer joins keep price lists that have no branch or customer, with empty names for
        ' them.
        SQLStr &= " FROM " & KUL.tfrm & "flistem LEFT OUTER JOIN"
        SQLStr &= " " & KUL.tfrm & "sube ON " & KUL.tfrm & "flistem.a_subeid = " & KUL.tfrm & "sube.a_id LEFT OUTER JOIN"
        SQLStr &= " " & KUL.tfrm & "cari ON " & KUL.tfrm & "flistem.a_c_id = " & KUL.tfrm & "cari.a_id "
        ' Excludes the row whose a_id is 0.
        SQLStr &= " WHERE (" & KUL.tfrm & "flistem.a_id <> 0 ) AND "
        ' Backslashes and quotes are doubled before embedding the group. The a_hgrp <> '' test
        ' stops an empty group from matching every list without a group. For example, with Cari_Id
        ' 5 and group A, lists with a_c_id 5 or a_hgrp A are shown. With an empty group, only
        ' lists with a_c_id 5 are shown.
        SQLStr &= "  (" & KUL.tfrm & "flistem.a_c_id = " & CStr(Cari_Id) & " OR (" & KUL.tfrm & "flistem.a_hgrp = '" & Replace(Replace(Hgrp, "\", "\\"), "'", "''") & "' AND " & KUL.tfrm & "flistem.a_hgrp <> '')) "
        SQLTbl = SQL_TABLO(B_SQL, SQLStr, "T", False, False, False)
        DGV1.DataSource = SQLTbl

    End Sub
End Class
