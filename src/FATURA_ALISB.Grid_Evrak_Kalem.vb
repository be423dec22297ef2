' Builds the line-item grid for a stock document and keeps its rows in step with the database.
' Grid2_Olustur defines the in-memory table tablo, styles its 24 columns and binds it to DG2. The
' other methods read cells by column position, so they rely on that column order. EVRAK_EKLE
' writes the document header to stkgmas and stores the new id in K_ID. kalem_duzelt and kalem_sil
' then update or delete single stkgdet rows keyed by FTUR.Tag (the type), K_ID.Text and the row's
' sira value.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data
Imports eyaz.eyazdll4

Partial Public Class FATURA_ALISB
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' When True, kalem_duzelt and kalem_sil finish by calling PuanHesaplaGoster.
    ''' </summary>
    Public PUAN As Boolean

    ''' <summary>
    ''' Must run once, before any other grid method: calling it again would try to add columns that
    ''' already exist in tablo, and DataTable rejects duplicate column names.
    ''' </summary>
    Sub Grid2_Olustur()
        ' Holds styles 0–23, one per tablo column, in the same order. Other methods use these
        ' positions: 1 is sira, 2 is sid, 16 is itur, 18–20 are the amount columns, 21–22 are the
        ' personnel columns.
        Dim DG2_CSTIL(24) As DataGridTextBoxColumn
        Dim i As Integer : i = 0
        ' The order of these Add calls fixes each column's index, which DG2(row, n) lookups
        ' elsewhere depend on; inserting a column here shifts every later index.
        tablo.Columns.Add("bos", GetType(String))
        tablo.Columns.Add("sira", GetType(String))
        tablo.Columns.Add("sid", GetType(String))
        tablo.Columns.Add("skod", GetType(String))
        tablo.Columns.Add("sadi", GetType(String))
        tablo.Columns.Add("smik", GetType(Double))
        tablo.Columns.Add("sbrm", GetType(String))
        tablo.Columns.Add("sfiyat", GetType(Double))
        tablo.Columns.Add("skdvo", GetType(Double))
        tablo.Columns.Add("sisko", GetType(Double))
        tablo.Columns.Add("stutar", GetType(Double))
        tablo.Columns.Add("sisktut", GetType(Double))
        tablo.Columns.Add("skdvtut", GetType(Double))
        tablo.Columns.Add("sdovtur", GetType(String))
        tablo.Columns.Add("sdovtut", GetType(Double))
        tablo.Columns.Add("sdovkur", GetType(Double))
        tablo.Columns.Add("itur", GetType(Double))
        tablo.Columns.Add("ino", GetType(Double))
        tablo.Columns.Add("tut_kdv", GetType(Double))
        tablo.Columns.Add("tut_isk", GetType(Double))
        tablo.Columns.Add("tut_top", GetType(Double))
        tablo.Columns.Add("per_id", GetType(Double))
        tablo.Columns.Add("per_ad", GetType(String))
        tablo.Columns.Add("sirano", GetType(Int32))
        ' Users cannot type into the grid; cell values change only through code such as DG2_SEC
        ' and kalem_duzelt.
        DG2.ReadOnly = True
        Dim DG2_TABLOSTIL As New DataGridTableStyle
        With DG2_TABLOSTIL
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            .AllowSorting = False
            .AlternatingBackColor = Color.LightSteelBlue
            .BackColor = Color.White
            .ForeColor = Color.DimGray
            .GridLineColor = Color.DimGray
            .HeaderBackColor = Color.DimGray
            .HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
            .HeaderForeColor = Color.Lavender
            .SelectionBackColor = Color.DimGray
            .SelectionForeColor = Color.White
            ' A DataGrid applies a table style only when its MappingName matches the bound table's
            ' TableName, so this empty name fits a tablo that has no name.
            .MappingName = ""
            .PreferredColumnWidth = 125
            .PreferredRowHeight = 15
        End With
        DG2_CSTIL(0) = New DataGridTextBoxColumn
        With DG2_CSTIL(0)
            .MappingName = "bos"
            .HeaderText = "Boş"
            ' Width 0 hides a column while keeping its data available. The ids, sequence numbers,
            ' link fields and the raw discount and tax amounts are all hidden this way.
            .Width = 0
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(0))

        DG2_CSTIL(1) = New DataGridTextBoxColumn
        With DG2_CSTIL(1)
            .MappingName = "sira"
            .HeaderText = "Sıra"
            .Width = 0
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(1))

        DG2_CSTIL(2) = New DataGridTextBoxColumn
        With DG2_CSTIL(2)
            .HeaderText = "Stok_Id"
            .MappingName = "sid"
            .Width = 0
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(2))

        DG2_CSTIL(3) = New DataGridTextBoxColumn
        With DG2_CSTIL(3)
            ' Only this header is passed through Sozlukde_Bul with L_LISAN; every other header is
            ' fixed text.
            .HeaderText = Sozlukde_Bul("Stok Kodu", L_LISAN)
            .MappingName = "skod"
            .Width = 70
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(3))

        DG2_CSTIL(4) = New DataGridTextBoxColumn
        With DG2_CSTIL(4)
            .HeaderText = "Stok Adı"
            .MappingName = "sadi"
            .Width = 150
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(4))

        DG2_CSTIL(5) = New DataGridTextBoxColumn
        With DG2_CSTIL(5)
            .HeaderText = "Miktar_"
            .MappingName = "smik"
            .Width = 50
            .NullText = ""
            .Alignment = HorizontalAlignment.Right
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(5))

        DG2_CSTIL(6) = New DataGridTextBoxColumn
        With DG2_CSTIL(6)
            .HeaderText = "Birim"
            .MappingName = "sbrm"
            .Width = 50
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(6))

        DG2_CSTIL(7) = New DataGridTextBoxColumn
        With DG2_CSTIL(7)
            .HeaderText = "Brm Fiyat_"
            .MappingName = "sfiyat"
            .Width = 100
            .NullText = ""
            .Alignment = HorizontalAlignment.Right
            ' The custom format groups thousands and forces two decimals, so 1234.5 shows as
            ' 1,234.50. A value below 1 has no leading digit: 0.5 shows as .50.
            .Format = "###,###.00"
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(7))

        DG2_CSTIL(8) = New DataGridTextBoxColumn
        With DG2_CSTIL(8)
            .HeaderText = "Kdv"
            .MappingName = "skdvo"
            .Width = 50
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(8))

        DG2_CSTIL(9) = New DataGridTextBoxColumn
        With DG2_CSTIL(9)
            .HeaderText = "İsk"
            .MappingName = "sisko"
            .Width = 50
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(9))

        DG2_CSTIL(10) = New DataGridTextBoxColumn
        With DG2_CSTIL(10)
            .HeaderText = "Tutar_"
            .MappingName = "stutar"
            .Width = 150
            .NullText = ""
            .Alignment = HorizontalAlignment.Right
            .Format = "###,###.00"
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(10))

        DG2_CSTIL(11) = New DataGridTextBoxColumn
        With DG2_CSTIL(11)
            .HeaderText = "İskonto Tutarı"
            .MappingName = "sisktut"
            .Width = 0
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(11))

        DG2_CSTIL(12) = New DataGridTextBoxColumn
        With DG2_CSTIL(12)
            .HeaderText = "Kdv Tutarı"
            .MappingName = "skdvtut"
            .Width = 0
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(12))

        DG2_CSTIL(13) = New DataGridTextBoxColumn
        With DG2_CSTIL(13)
            .HeaderText = "Döviz Kodu"
            .MappingName = "sdovtur"
            .Width = 0
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(13))

        DG2_CSTIL(14) = New DataGridTextBoxColumn
        With DG2_CSTIL(14)
            .HeaderText = "Döviz Tutarı"
            .MappingName = "sdovtut"
            .Width = 0
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(14))

        DG2_CSTIL(15) = New DataGridTextBoxColumn
        With DG2_CSTIL(15)
            .HeaderText = "Döviz Kuru"
            .MappingName = "sdovkur"
            .Width = 0
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(15))

        ' Column 16 holds the link type. kalem_duzelt and kalem_sil compare it with FTUR.Tag to
        ' decide whether a row may be changed.
        DG2_CSTIL(16) = New DataGridTextBoxColumn
        With DG2_CSTIL(16)
            .HeaderText = "İrsaliye Türü"
            .MappingName = "itur"
            .Width = 0
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(16))

        DG2_CSTIL(17) = New DataGridTextBoxColumn
        With DG2_CSTIL(17)
            .HeaderText = "İrsaliye Nosu"
            .MappingName = "ino"
            .Width = 0
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(17))

        'Tutar Kolonları
        DG2_CSTIL(18) = New DataGridTextBoxColumn
        ' Columns 18–20 are the per-row tax, discount and line totals that kalem_duzelt writes to
        ' a_kdvtut, a_isktut and a_tutar.
        With DG2_CSTIL(18)
            .HeaderText = "Kdv Tutarı_"
            .MappingName = "tut_kdv"
            .Width = 140
            .NullText = ""
            .Alignment = HorizontalAlignment.Right
            .Format = "###,###.00"
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(18))

        DG2_CSTIL(19) = New DataGridTextBoxColumn
        With DG2_CSTIL(19)
            .HeaderText = "İskonto Tutarı_"
            .MappingName = "tut_isk"
            .Width = 140
            .NullText = ""
            .Alignment = HorizontalAlignment.Right
            .Format = "###,###.00"
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(19))

        DG2_CSTIL(20) = New DataGridTextBoxColumn
        With DG2_CSTIL(20)
            .HeaderText = "Satır Tutarı_"
            .MappingName = "tut_top"
            .Width = 140
            .NullText = ""
            .Alignment = HorizontalAlignment.Right
            .Format = "###,###.00"
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(20))

        DG2_CSTIL(21) = New DataGridTextBoxColumn
        With DG2_CSTIL(21)
            .HeaderText = "Personel Id"
            .MappingName = "per_id"
            .Width = 0
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(21))

        ' Column 22 shows the personnel name; column 21, hidden, holds its id. kalem_duzelt fills
        ' both from ComboBox3.
        DG2_CSTIL(22) = New DataGridTextBoxColumn
        With DG2_CSTIL(22)
            .HeaderText = "Personel Adı"
            .MappingName = "per_ad"
            .Width = 200
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(22))

        DG2_CSTIL(23) = New DataGridTextBoxColumn
        With DG2_CSTIL(23)
            .MappingName = "sirano"
            .HeaderText = "Sıra No"
            .Width = 0
            .NullText = ""
        End With : DG2_TABLOSTIL.GridColumnStyles.Add(DG2_CSTIL(23))

        DG2.TableStyles.Add(DG2_TABLOSTIL)
        ' The data source is bound after the style is registered, so the grid opens with these
        ' column settings.
        DG2.DataSource = tablo

    End Sub
    ''' <summary>
    ''' Toggles the value in column 0 of the current cell's row. For any other column it only writes
    ''' the position into the form caption.
    ''' </summary>
    Sub DG2_SEC()
        Dim KLSTN As DataGridCell = DG2.CurrentCell
        Dim SATIR As Int64 = KLSTN.RowNumber
        Dim KOLON As Int64 = KLSTN.ColumnNumber

        ' Row and column numbers are zero-based. Clicking the first column of the third row shows
        ' "Satır : 2  Sütün : 0".
        Me.Text = "Satır : " & CStr(SATIR) & "  Sütün : " & CStr(KOLON)
        If KOLON = 0 Then
            If DG2.Item(SATIR, KOLON) = True Then
                DG2.Item(SATIR, KOLON) = False
            Else
                DG2.Item(SATIR, KOLON) = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when the number in TextBox7 is non-blank, unused for this document type,
    ''' and the header INSERT succeeds. K_ID gets its new id before the INSERT runs, so it is set
    ''' even when the INSERT then fails.
    ''' </summary>
    Function EVRAK_EKLE() As Boolean
        Dim SQL As String
        Dim DT As New DataTable
        EVRAK_EKLE = False

        ' Trim makes a value of only spaces count as blank. The function returns before any
        ' database work.
        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "işlem numarası boş olamaz.", "T") : TextBox7.Focus() : Return False

        SQL = "SELECT a_tur, a_kod"
        SQL += " FROM " & KUL.tper & "stkgmas"
        ' The uniqueness check covers only the current type (FTUR.Tag), so the same number may
        ' exist under another type. Doubling single quotes keeps the typed value inside the N'...'
        ' literal.
        SQL += " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & Replace(Me.TextBox7.Text, "'", "''") & "';"
        DT = SQL_TABLO(SQL, "T", False, False, False)
        If DT.Rows.Count <> 0 Then SORU("Uyarı", "Bu işlem nosu başka bir evrakta kullanılmış", "T") : TextBox7.Focus() : Return False

        Dim BAK As Int64 = Val(FTUR.Tag)
        ' The new id comes from TSAY.MAX_FIS_SGFAT with the type and 1. K_ID.Tag keeps a copy of
        ' the same text.
        K_ID.Text = CStr(TSAY.MAX_FIS_SGFAT(BAK, 1))
        K_ID.Tag = K_ID.Text

        SQL = ""
        SQL = "INSERT INTO " & KUL.tper & "stkgmas"
        SQL += " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, "
        SQL += " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_ciktur, a_fcari, a_fadres1, a_fadres2, a_fvno,"
        SQL += " a_fvda, a_ka, a_sube_id) "
        ' INSERT ... SELECT with literal values creates exactly one row. The expressions below
        ' must stay in the same order as the column list above.
        SQL += " Select "
        SQL += " " & Val(FTUR.Tag) & " as a_tur,"
        SQL += " " & K_ID.Text & " as a_id,"
        SQL += " N'" & Replace(TextBox7.Text, "'", "''") & "' as a_kod,"
        SQL += " N'" & Replace(TextBox7.Text, "'", "''") & "' as a_bno,"
        SQL += " N'" & Replace(TextBox9.Text, "'", "''") & "' as a_ack,"
        SQL += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
        SQL += " " & CARI & " as a_cari_id,"
        SQL += " " & DEPO & " as a_ambar_id,"
        SQL += " 1 as a_oplan_id,"
        ' Val returns 0 for text that does not start with a number, so an empty label stores 0.
        SQL += " " & Val(V_SIL(TextBox20.Text)) & " as a_giskonto,"
        SQL += " " & Val(V_SIL(Label17.Text)) & " as a_isktop,"
        SQL += " " & Val(V_SIL(Label12.Text)) & " as a_kdvtop,"
        SQL += " " & Val(V_SIL(Label5.Text)) & " as a_tuttop,"
        ' On insert, the creator and the modifier are the same user, and both date/time pairs come
        ' from the current clock.
        SQL += " " & KUL.KOD & " as a_cuser,"
        SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        SQL += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        SQL += " " & KUL.KOD & " as a_muser,"
        SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        SQL += " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        SQL += " 0 as a_bloke,"
        SQL += " 0 as a_kesin,"
        SQL += " N'" & "" & "' as a_ciktur,"
        SQL += " N'" & Replace(TextBox15.Text, "'", "''") & "' as a_fcari,"
        SQL += " N'" & Replace(TextBox16.Text, "'", "''") & "' as a_fadres1,"
        SQL += " N'" & Replace(TextBox17.Text, "'", "''") & "' as a_fadres2,"
        SQL += " N'" & Replace(TextBox18.Text, "'", "''") & "' as a_fvno,"
        SQL += " N'" & Replace(TextBox21.Text, "'", "''") & "' as a_fvda,"
        SQL += " 'A' as a_ka,"
        ' A branch id of 0 is stored as NULL rather than 0.
        If KUL.ID_SUBE = 0 Then
            SQL += "  Null As a_sube_id; "
        Else
            SQL += "  " & Val(KUL.ID_SUBE) & " as a_sube_id; "
        End If
        ' On success KKON shows X_ESKI_KAYIT in red.
        If SQL_KOS(SQL) Then
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Skips rows whose link type (column 16) is empty. Rows whose type differs from FTUR.Tag get a
    ''' warning and a stok_fisi call instead of an update. Other rows are recalculated, written back
    ''' to stkgdet, and the totals are refreshed.
    ''' </summary>
    Sub kalem_duzelt(ByVal Satirx As Int64)
        If DG2(Satirx, 16).ToString = "" Then Exit Sub

        If Val(FTUR.Tag) <> Val(DG2(Satirx, 16).ToString) Then
            SORU("Uyarı", "Bağlı irsaliye satırı değiştirilemez.", "T")
            stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
            Exit Sub
        End If

        ' Types 10 and 12 recalculate the row with "D"; every other type uses "H".
        If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
            SATIR_HESAPLA(Satirx, "D")
        Else
            SATIR_HESAPLA(Satirx, "H")
        End If
        ' The row and document totals are recalculated before the UPDATE is built, because the
        ' statement reads its values straight from the row's cells.
        TOPLAM_HESAPLA()
        Dim CMT As String = ""
        CMT = "Update " & KUL.tper & "stkgdet"
        CMT += " SET "
        CMT += " a_tarih    =  N'" & TTAR.TR2UK(TextBox5.Text) & "', "
        CMT += " a_stok_id  =  " & Val(DG2(Satirx, 2)) & ", "
        CMT += " a_mik      =  " & Val(DG2(Satirx, 5)) & ", "
        CMT += " a_brmfiy   =  " & Val(DG2(Satirx, 7)) & ", "
        CMT += " a_kdv      =  " & Val(DG2(Satirx, 8)) & ", "
        CMT += " a_kdvtut   =  " & Val(DG2(Satirx, 18)) & ", "
        CMT += " a_isk      =  " & Val(DG2(Satirx, 9)) & ", "
        CMT += " a_isktut   =  " & Val(DG2(Satirx, 19)) & ", "
        CMT += " a_tutar    =  " & Val(DG2(Satirx, 20)) & ", "
        CMT += " a_sbrm     =  N'" & Replace(DG2(Satirx, 6).ToString, "'", "''") & "', "
        ' The unit conversion factor is fixed at 1, so a_sbrmmik and a_sbrmfiy repeat the quantity
        ' and the price.
        CMT += " a_sbrmcrp  =  " & 1 & ", "
        CMT += " a_sbrmmik  =  " & Val(DG2(Satirx, 5)) & ", "
        CMT += " a_sbrmfiy  =  " & Val(DG2(Satirx, 7)) & ", "
        CMT += " a_bloke    =  " & 0 & ", "
        CMT += " a_ack      =  N'" & Replace(DG2(Satirx, 4).ToString, "'", "''") & "', "
        CMT += " a_kesin    =  " & 0 & ", "
        ' ComboBox3 text holds the name in its first 200 characters and the id from character 201
        ' on. Text shorter than 201 characters gives an empty Mid result, and Val turns that into
        ' 0.
        CMT += " a_perid    =  " & Val(Trim(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text)))) & " "
        ' The row is found by type, document id and the sira value in column 1, so sira must match
        ' the stkgdet a_sira of the loaded line.
        CMT += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & Val(DG2(Satirx, 1)) & ""

        If SQL_KOS(CMT) Then
            ' The grid's personnel columns and the document totals change only after the UPDATE
            ' succeeds, using the same ComboBox3 split as the SQL.
            DG2(Satirx, 21) = Val(Trim(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text))))
            DG2(Satirx, 22) = Trim(Mid(ComboBox3.Text, 1, 200))
            belge_toplam()
            If PUAN = True Then PuanHesaplaGoster()
        End If
    End Sub
    ''' <summary>
    ''' The guard uses Val, so a link type of 0 or an empty link type both skip the row. The
    ''' sequence number is then read from tablo by the same index as the grid row.
    ''' </summary>
    Sub kalem_sil(ByVal Satirx As Int64)
        If Val(DG2(Satirx, 16).ToString) = 0 Then Exit Sub

        If Val(FTUR.Tag) <> Val(DG2(Satirx, 16).ToString) Then
            SORU("Uyarı", "Bağlı irsaliye satırı silinemez.", "T")
            Exit Sub
        End If

        Dim CMT As String = ""
        CMT = "DELETE FROM " & KUL.tper & "stkgdet"
        CMT += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & Val(tablo.Rows(Satirx)("sira")) & ""

        ' Only the database row is deleted here; the grid row and the totals are left as they are.
        If SQL_KOS(CMT) Then
        End If
        ' Runs whether or not the DELETE succeeded.
        If PUAN = True Then PuanHesaplaGoster()
    End Sub


End Class
