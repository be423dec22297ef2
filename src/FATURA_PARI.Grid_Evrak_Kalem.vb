' Sets up and maintains the line-item grid of the invoice form and writes the document header and
' line rows to the stkcmas and stkcdet tables. Grid2_Olustur gives the in-memory table tablo its
' 24 columns and binds it to DG2 through a table style whose column order sets the numeric indices
' that kalem_duzelt and kalem_sil read. EVRAK_EKLE checks the number in TextBox7, takes a new id
' into K_ID and inserts the header row. kalem_duzelt and kalem_sil then update or delete single
' stkcdet rows, keyed by the type in FTUR.Tag, the id in K_ID.Text and the row's sira value. The
' grid therefore has to be built, and K_ID filled, before any line method runs.
Imports eyaz.eyazdll4
Partial Public Class FATURA_PARI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, kalem_duzelt (only after a successful update) and kalem_sil (after every delete
    ''' attempt that passes its checks) finish by calling PuanHesaplaGoster.
    ''' </summary>
    Public PUAN As Boolean

    ''' <summary>
    ''' Adds the columns to tablo and binds it once. A second call on the same table would throw,
    ''' because DataTable.Columns.Add rejects a column name that is already present.
    ''' </summary>
    Sub Grid2_Olustur()
        Dim DataGridTextBoxColumn2(24) As DataGridTextBoxColumn
        Dim i As Integer = 0
        ' The order of these Add calls must match the style order below, because other methods
        ' read cells by position: 1 sira, 2 sid, 4 sadi, 5 smik, 6 sbrm, 7 sfiyat, 8 skdvo, 9
        ' sisko, 16 itur, 18 tut_kdv, 19 tut_isk, 20 tut_top, 21 per_id, 22 per_ad.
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

        ' Users cannot type into cells; values reach the grid only through code, such as the
        ' toggle in DG2_SEC or the personnel columns set in kalem_duzelt.
        DG2.ReadOnly = True
        Dim ts2 As New DataGridTableStyle
        With ts2
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            ' With sorting off, grid row N stays table row N, and kalem_sil depends on that when
            ' it reads sira from tablo by the grid's row index.
            .AllowSorting = False
            .AlternatingBackColor = Color.LightSteelBlue
            .BackColor = Color.White
            .ForeColor = Color.DimGray
            .GridLineColor = Color.DimGray
            .HeaderBackColor = Color.DimGray
            .HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, FontStyle.Bold)
            .HeaderForeColor = Color.Lavender
            .SelectionBackColor = Color.DimGray
            .SelectionForeColor = Color.White
            ' DataGrid applies a table style only when its MappingName equals the bound table's
            ' TableName, so this value must match tablo's name.
            .MappingName = ""
            .PreferredColumnWidth = 125
            .PreferredRowHeight = 15
        End With

        ' Each case builds one text column style mapped to the tablo column at the same position.
        ' Width 0 hides the column but keeps it in the grid, so code can still read hidden values
        ' such as sid, sira or itur by index.
        For i = 0 To 23 ' Sütunların yazılması 
            Select Case i
                Case 0
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).MappingName = "bos"
                    DataGridTextBoxColumn2(i).HeaderText = "Boş"
                    DataGridTextBoxColumn2(i).Width = 0
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 1
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).MappingName = "sira"
                    DataGridTextBoxColumn2(i).HeaderText = "Sıra"
                    DataGridTextBoxColumn2(i).Width = 0
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 2
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Stok_Id"
                    DataGridTextBoxColumn2(i).MappingName = "sid"
                    DataGridTextBoxColumn2(i).Width = 0
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 3
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    ' Only this header goes through Sozlukde_Bul with L_LISAN; every other header
                    ' is fixed text.
                    DataGridTextBoxColumn2(i).HeaderText = Sozlukde_Bul("Stok Kodu", L_LISAN)
                    DataGridTextBoxColumn2(i).MappingName = "skod"
                    DataGridTextBoxColumn2(i).Width = 70
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 4
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Stok Adı"
                    DataGridTextBoxColumn2(i).MappingName = "sadi"
                    DataGridTextBoxColumn2(i).Width = 150
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 5
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Miktar_"
                    DataGridTextBoxColumn2(i).MappingName = "smik"
                    DataGridTextBoxColumn2(i).Width = 50
                    DataGridTextBoxColumn2(i).NullText = ""
                    DataGridTextBoxColumn2(i).Alignment = HorizontalAlignment.Right
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 6
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Birim"
                    DataGridTextBoxColumn2(i).MappingName = "sbrm"
                    DataGridTextBoxColumn2(i).Width = 50
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 7
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Brm Fiyat_"
                    DataGridTextBoxColumn2(i).MappingName = "sfiyat"
                    DataGridTextBoxColumn2(i).Width = 100
                    DataGridTextBoxColumn2(i).NullText = ""
                    DataGridTextBoxColumn2(i).Alignment = HorizontalAlignment.Right
                    ' With this format, 1234.5 shows as 1,234.50 (separators follow the current
                    ' culture), 0.5 shows as .50 because # prints no leading zero, and 0 shows as
                    ' .00.
                    DataGridTextBoxColumn2(i).Format = "###,###.00"
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 8
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Kdv"
                    DataGridTextBoxColumn2(i).MappingName = "skdvo"
                    DataGridTextBoxColumn2(i).Width = 50
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 9
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "İsk"
                    DataGridTextBoxColumn2(i).MappingName = "sisko"
                    DataGridTextBoxColumn2(i).Width = 50
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 10
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Tutar_"
                    DataGridTextBoxColumn2(i).MappingName = "stutar"
                    DataGridTextBoxColumn2(i).Width = 150
                    DataGridTextBoxColumn2(i).NullText = ""
                    DataGridTextBoxColumn2(i).Alignment = HorizontalAlignment.Right
                    DataGridTextBoxColumn2(i).Format = "###,###.00"
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))

                ' Columns 11 to 17 (the raw discount and VAT amounts, the currency fields and the
                ' irsaliye type and number) are hidden. Column 16, itur, is the one the edit and
                ' delete methods test against FTUR.Tag.
                Case 11
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "İskonto Tutarı"
                    DataGridTextBoxColumn2(i).MappingName = "sisktut"
                    DataGridTextBoxColumn2(i).Width = 0
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 12
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Kdv Tutarı"
                    DataGridTextBoxColumn2(i).MappingName = "skdvtut"
                    DataGridTextBoxColumn2(i).Width = 0
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 13
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Döviz Kodu"
                    DataGridTextBoxColumn2(i).MappingName = "sdovtur"
                    DataGridTextBoxColumn2(i).Width = 0
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 14
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Döviz Tutarı"
                    DataGridTextBoxColumn2(i).MappingName = "sdovtut"
                    DataGridTextBoxColumn2(i).Width = 0
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 15
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Döviz Kuru"
                    DataGridTextBoxColumn2(i).MappingName = "sdovkur"
                    DataGridTextBoxColumn2(i).Width = 0
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 16
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "İrsaliye Türü"
                    DataGridTextBoxColumn2(i).MappingName = "itur"
                    DataGridTextBoxColumn2(i).Width = 0
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 17
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "İrsaliye Nosu"
                    DataGridTextBoxColumn2(i).MappingName = "ino"
                    DataGridTextBoxColumn2(i).Width = 0
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 18
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Kdv Tutarı_"
                    DataGridTextBoxColumn2(i).MappingName = "tut_kdv"
                    ' Columns 18 to 20 hold the computed VAT, discount and line totals that
                    ' kalem_duzelt writes back as a_kdvtut, a_isktut and a_tutar.
                    DataGridTextBoxColumn2(i).Width = 140
                    DataGridTextBoxColumn2(i).NullText = ""
                    DataGridTextBoxColumn2(i).Alignment = HorizontalAlignment.Right
                    DataGridTextBoxColumn2(i).Format = "###,###.00"
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 19
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "İskonto Tutarı_"
                    DataGridTextBoxColumn2(i).MappingName = "tut_isk"
                    DataGridTextBoxColumn2(i).Width = 140
                    DataGridTextBoxColumn2(i).NullText = ""
                    DataGridTextBoxColumn2(i).Alignment = HorizontalAlignment.Right
                    DataGridTextBoxColumn2(i).Format = "###,###.00"
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 20
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Satır Tutarı_"
                    DataGridTextBoxColumn2(i).MappingName = "tut_top"
                    DataGridTextBoxColumn2(i).Width = 140
                    DataGridTextBoxColumn2(i).NullText = ""
                    DataGridTextBoxColumn2(i).Alignment = HorizontalAlignment.Right
                    DataGridTextBoxColumn2(i).Format = "###,###.00"
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 21
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Personel Id"
                    DataGridTextBoxColumn2(i).MappingName = "per_id"
                    DataGridTextBoxColumn2(i).Width = 0
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
                Case 22
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).HeaderText = "Personel Adı"
                    DataGridTextBoxColumn2(i).MappingName = "per_ad"
                    DataGridTextBoxColumn2(i).Width = 200
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))

                Case 23
                    DataGridTextBoxColumn2(i) = New DataGridTextBoxColumn
                    DataGridTextBoxColumn2(i).MappingName = "sirano"
                    DataGridTextBoxColumn2(i).HeaderText = "Sıra No"
                    DataGridTextBoxColumn2(i).Width = 0
                    DataGridTextBoxColumn2(i).NullText = ""
                    ts2.GridColumnStyles.Add(DataGridTextBoxColumn2(i))
            End Select
        Next
        ' The style is added before DataSource is set, so it is already in place when tablo is
        ' bound.
        DG2.TableStyles.Add(ts2)
        DG2.DataSource = tablo
    End Sub

    ''' <summary>
    ''' Shows the current cell's row and column in the form title. For example, row 3 and column 5
    ''' give "Satır : 3  Sütün : 5". Only when the current column is 0 does it also flip that cell
    ''' between True and False; other columns change nothing but the title.
    ''' </summary>
    Sub DG2_SEC()
        Dim r As Long
        Dim c As Long
        Dim Hucre As DataGridCell
        Hucre = DG2.CurrentCell
        r = Hucre.RowNumber
        c = Hucre.ColumnNumber
        Me.Text = "Satır : " & r & "  Sütün : " & c
        If c = 0 Then
            If DG2(r, c) = True Then
                DG2(r, c) = False
            Else
                DG2(r, c) = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only after the header INSERT succeeds. It returns False for a blank number, for
    ''' a number already used under the same document type, or when SQL_KOS fails.
    ''' </summary>
    Function EVRAK_EKLE() As Boolean
        Dim Sorgu As String = ""
        Dim Tablom As New DataTable
        Dim Sayac As Long = 0
        EVRAK_EKLE = False
        ' A number of spaces alone counts as blank: the user is warned, focus goes back to
        ' TextBox7, and nothing is written.
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "işlem numarası boş olamaz.", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
            Exit Function
        Else
            ' Looks for an existing header with the same a_tur and a_kod. The same number under a
            ' different type passes. Quotes are doubled, so A'1 is sent as N'A''1'.
            Sorgu = "SELECT a_tur, a_kod"
            Sorgu = Sorgu + " FROM " & KUL.tper & "stkcmas"
            Sorgu = Sorgu + " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "';"
            Tablom = SQL_TABLO(Sorgu, "T", False, False, False)
            If Tablom.Rows.Count <> 0 Then
                SORU("Uyarı", "Bu işlem nosu başka bir evrakta kullanılmış", "T")
                TextBox7.Focus()
                EVRAK_EKLE = False
                Exit Function
            End If
        End If
        ' The value returned by TSAY.MAX_FIS_SCFAT for this type becomes the new a_id. It is kept
        ' in both K_ID.Text and K_ID.Tag, and kalem_duzelt and kalem_sil later key on
        ' Val(K_ID.Text).
        Sayac = Val(FTUR.Tag)
        K_ID.Text = TSAY.MAX_FIS_SCFAT(Sayac, 1)
        K_ID.Tag = K_ID.Text
        Sorgu = ""
        ' An INSERT of a single SELECT of literals writes exactly one header row. Both a_kod and
        ' a_bno take the number from TextBox7.
        Sorgu = "INSERT INTO " & KUL.tper & "stkcmas"
        Sorgu += " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop,"
        Sorgu += " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_ciktur, a_fcari, a_fadres1, a_fadres2, a_fvno, "
        Sorgu += " a_fvda, a_ka, a_sube_id) "
        Sorgu += " Select "
        Sorgu += " " & Val(FTUR.Tag) & " as a_tur,"
        Sorgu += " " & K_ID.Text & " as a_id,"
        Sorgu += " N'" & Replace(TextBox7.Text, "'", "''") & "' as a_kod,"
        Sorgu += " N'" & Replace(TextBox7.Text, "'", "''") & "' as a_bno,"
        Sorgu += " N'" & Replace(TextBox9.Text, "'", "''") & "' as a_ack,"
        Sorgu += " N'" & Replace(TTAR.TR2UK(TextBox5.Text) & "", "'", "''") & "' as a_tarih,"
        Sorgu += " " & CARI & " as a_cari_id,"
        Sorgu += " " & DEPO & " as a_ambar_id,"
        Sorgu += " 1 as a_oplan_id,"
        ' Val reads only a leading number with a dot decimal, so the text from V_SIL must already
        ' be in that form. For example, Val("1234.50") gives 1234.5 but Val("1234,50") gives 1234.
        Sorgu += " " & Val(V_SIL(TextBox20.Text)) & " as a_giskonto,"
        Sorgu += " " & Val(V_SIL(Label17.Text)) & " as a_isktop,"
        Sorgu += " " & Val(V_SIL(Label12.Text)) & " as a_kdvtop,"
        Sorgu += " " & Val(V_SIL(Label5.Text)) & " as a_tuttop,"
        Sorgu += " " & KUL.KOD & " as a_cuser,"
        ' The created and modified date, time and user fields are all set from the same clock and
        ' KUL.KOD, so a new header starts with both pairs equal.
        Sorgu += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        Sorgu += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        Sorgu += " " & KUL.KOD & " as a_muser,"
        Sorgu += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        Sorgu += " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        ' a_bloke and a_kesin start at 0, a_ciktur empty and a_ka as 'A'. kalem_duzelt also writes
        ' 0 into the line's a_bloke and a_kesin.
        Sorgu += " 0 as a_bloke,"
        Sorgu += " 0 as a_kesin,"
        Sorgu += " N'" & "" & "' as a_ciktur,"
        Sorgu += " N'" & Replace(TextBox15.Text, "'", "''") & "' as a_fcari,"
        Sorgu += " N'" & Replace(TextBox16.Text, "'", "''") & "' as a_fadres1,"
        Sorgu += " N'" & Replace(TextBox17.Text, "'", "''") & "' as a_fadres2,"
        Sorgu += " N'" & Replace(TextBox18.Text, "'", "''") & "' as a_fvno,"
        Sorgu += " N'" & Replace(TextBox21.Text, "'", "''") & "' as a_fvda,"
        Sorgu += " 'A' as a_ka,"
        ' A KUL.ID_SUBE of 0 is stored as SQL Null, not 0. Any other value is written as its
        ' number.
        If KUL.ID_SUBE = 0 Then
            Sorgu += "  Null As a_sube_id; "
        Else
            Sorgu += "  " & Val(KUL.ID_SUBE) & " as a_sube_id; "
        End If

        ' On success KKON's text becomes X_ESKI_KAYIT in red. The same form can then edit lines
        ' keyed by the new K_ID.
        If SQL_KOS(Sorgu) Then
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            EVRAK_EKLE = True
        Else

            EVRAK_EKLE = False
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Satirx is a DG2 row index. The order of steps matters: the row and document totals are
    ''' recalculated first, and the UPDATE then reads the recomputed grid cells, so the stored
    ''' figures match what the grid shows.
    ''' </summary>
    Sub kalem_duzelt(ByVal Satirx As Long)
        Dim Sorgu As String = ""
        ' A line whose itur (column 16) differs from the current type belongs to a linked
        ' irsaliye. For example, if FTUR.Tag is 10 and itur is 5, the user is warned, stok_fisi
        ' reloads the document, and nothing is written.
        If Val(FTUR.Tag) <> Val(DG2.Item(Satirx, 16).ToString) Then
            SORU("Uyarı", "Bağlı irsaliye satırı değiştirilemez.", "T")
            stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
            Exit Sub
        End If
        ' Types 10 and 12 recalculate the row with mode "D"; every other type uses "H".
        If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
            SATIR_HESAPLA(Satirx, "D")
        Else
            SATIR_HESAPLA(Satirx, "H")
        End If
        TOPLAM_HESAPLA()
        Sorgu = "" 'kalemi düzetttik
        Sorgu = "Update " & KUL.tper & "stkcdet"
        Sorgu += " SET "
        Sorgu += " a_tarih    =  N'" & Replace(TTAR.TR2UK(TextBox5.Text) & "", "'", "''") & "', "
        ' Only the row whose a_tur, a_id and a_sira all match is changed. a_sira comes from the
        ' hidden column 1, so a row with an empty sira gives Val 0 and can match only a line
        ' stored with sira 0.
        Sorgu += " a_stok_id  =  " & Val(DG2.Item(Satirx, 2)) & ", "
        Sorgu += " a_mik      =  " & Val(DG2.Item(Satirx, 5)) & ", "
        Sorgu += " a_brmfiy   =  " & Val(DG2.Item(Satirx, 7)) & ", "
        Sorgu += " a_kdv      =  " & Val(DG2.Item(Satirx, 8)) & ", "
        Sorgu += " a_kdvtut   =  " & Val(DG2.Item(Satirx, 18)) & ", "
        Sorgu += " a_isk      =  " & Val(DG2.Item(Satirx, 9)) & ", "
        Sorgu += " a_isktut   =  " & Val(DG2.Item(Satirx, 19)) & ", "
        Sorgu += " a_tutar    =  " & Val(DG2.Item(Satirx, 20)) & ", "
        Sorgu += " a_sbrm     =  N'" & Replace(DG2.Item(Satirx, 6) & "", "'", "''") & "', "
        ' a_sbrmcrp is fixed at 1, and a_sbrmmik and a_sbrmfiy repeat the quantity and unit price
        ' written to a_mik and a_brmfiy.
        Sorgu += " a_sbrmcrp  =  " & 1 & ", "
        Sorgu += " a_sbrmmik  =  " & Val(DG2.Item(Satirx, 5)) & ", "
        Sorgu += " a_sbrmfiy  =  " & Val(DG2.Item(Satirx, 7)) & ", "
        Sorgu += " a_bloke    =  " & 0 & ", "
        ' The line description a_ack is taken from the stock name in column 4.
        Sorgu += " a_ack      =  N'" & Replace(DG2.Item(Satirx, 4) & "", "'", "''") & "', "
        Sorgu += " a_kesin    =  " & 0 & ", "
        ' ComboBox3.Text carries the personnel name in its first 200 characters and the id from
        ' character 201 on. For a name padded to 200 characters followed by "37", Val gives 37.
        ' Text of 200 characters or fewer makes Mid return "", so the id becomes 0.
        Sorgu += " a_perid    =  " & Val(Trim(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text)))) & " "
        Sorgu += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & Val(DG2.Item(Satirx, 1)) & ""

        If SQL_KOS(Sorgu) Then
            ' Only after a successful UPDATE are the hidden id and the visible name columns
            ' refreshed, using the same split of ComboBox3.Text. The document totals are then
            ' refreshed, and the point display is updated if PUAN is set.
            DG2.Item(Satirx, 21) = Val(Trim(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text))))
            DG2.Item(Satirx, 22) = Trim(Mid(ComboBox3.Text, 1, 200))
            belge_toplam()

            If PUAN Then PuanHesaplaGoster()
        End If
    End Sub

    ''' <summary>
    ''' Satirx is a DG2 row index. Rows whose itur is empty or 0 are skipped without a message. Rows
    ''' from another type are refused with a warning.
    ''' </summary>
    Sub kalem_sil(ByVal Satirx As Long)

        Dim Sorgu As String = ""
        If Val(DG2.Item(Satirx, 16).ToString) = 0 Then Exit Sub
        If Val(FTUR.Tag) <> Val(DG2.Item(Satirx, 16).ToString) Then
            SORU("Uyarı", "Bağlı irsaliye satırı silinemez.", "T")
            Exit Sub
        End If
        Sorgu = ""
        Sorgu = "DELETE FROM " & KUL.tper & "stkcdet"
        ' The sira key is read from tablo at the same index as the grid row, which holds because
        ' the table style keeps the rows in table order.
        Sorgu += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & Val(tablo.Rows.Item(Satirx).Item("sira")) & ""
        ' The result of SQL_KOS is not acted on. PuanHesaplaGoster runs whether or not the DELETE
        ' succeeded.
        If SQL_KOS(Sorgu) Then
        End If
        If PUAN Then PuanHesaplaGoster()
    End Sub


End Class
