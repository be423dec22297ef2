' The form lists records in a grid on the first tab and edits one record on the second tab.
' Duzelt_Incele picks an id, either passed in or taken from the grid's selected row, and reads
' that row through Kayit_Oku. It then switches to the second tab and copies the columns into the
' TM_ text controls. Guncelle writes those same controls back to the row with that id.
' B_KAPAT_Click returns to the list, reruns the search through B_BUL and reselects the row
' position held before. Every code-driven tab change sets TAB_IZIN to True just before it and back
' to False right after.
Imports eyaz.eyazdll4

Partial Public Class Stok_Kavala
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the form's Tag is "BF", closing sets Tag to "0" and disposes the form instead of
    ''' returning to the list tab.
    ''' </summary>
    Public Sub B_KAPAT_Click(sender As Object, e As EventArgs) Handles B_KAPAT.Click
        If Me.Tag = "BF" Then
            Me.Tag = "0"
            Me.Dispose()
            Exit Sub
        End If

        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages.Item(0)
        TAB_IZIN = False

        ' The selected row index is saved before B_BUL refreshes the grid, and 0 is used if
        ' reading it throws. The row is restored by position, not by id, so if the refreshed order
        ' changes, a different record can be reselected at that index.
        Dim selectedRow As Integer = 0
        Try
            selectedRow = XGrid1.X_Secili_Satir
        Catch ex As Exception
            selectedRow = 0
        End Try

        B_BUL.PerformClick()

        ' Any exception while clearing, setting or focusing the selection is ignored, so the close
        ' still completes after the search has rerun.
        Try
            XGrid1.GridView1.ClearSelection()
            XGrid1.X_Secili_Satir = selectedRow

            Me.XGrid1.Focus()
            Me.XGrid1.GridView1.SelectRow(selectedRow)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the rows whose a_id equals ID; Duzelt_Incele reads only row 0. The column aliases
    ''' KOD, ADI and KAV1 to KAV20 are the names Duzelt_Incele passes to NULA, so renaming an alias
    ''' means changing it there as well.
    ''' </summary>
    Public Function Kayit_Oku(ByVal ID As Int64) As DataTable
        Dim SQL As String = ""
        Dim DT As New DataTable

        SQL = ""
        SQL = "SELECT "
        SQL += " tbl_001_stokkavala.a_id As a_id"
        SQL += " ,tbl_001_stokkavala.a_key As a_key"
        SQL += " ,tbl_001_stokkavala.a_kod As KOD"
        SQL += " ,tbl_001_stokkavala.a_adi As ADI"
        SQL += " ,tbl_001_stokkavala.a_kav1 As KAV1"
        SQL += " ,tbl_001_stokkavala.a_kav2 As KAV2"
        SQL += " ,tbl_001_stokkavala.a_kav3 As KAV3"
        SQL += " ,tbl_001_stokkavala.a_kav4 As KAV4"
        SQL += " ,tbl_001_stokkavala.a_kav5 As KAV5"
        SQL += " ,tbl_001_stokkavala.a_kav6 As KAV6"
        SQL += " ,tbl_001_stokkavala.a_kav7 As KAV7"
        SQL += " ,tbl_001_stokkavala.a_kav8 As KAV8"
        SQL += " ,tbl_001_stokkavala.a_kav9 As KAV9"
        SQL += " ,tbl_001_stokkavala.a_kav10 As KAV10"
        SQL += " ,tbl_001_stokkavala.a_kav11 As KAV11"
        SQL += " ,tbl_001_stokkavala.a_kav12 As KAV12"
        SQL += " ,tbl_001_stokkavala.a_kav13 As KAV13"
        SQL += " ,tbl_001_stokkavala.a_kav14 As KAV14"
        SQL += " ,tbl_001_stokkavala.a_kav15 As KAV15"
        SQL += " ,tbl_001_stokkavala.a_kav16 As KAV16"
        SQL += " ,tbl_001_stokkavala.a_kav17 As KAV17"
        SQL += " ,tbl_001_stokkavala.a_kav18 As KAV18"
        SQL += " ,tbl_001_stokkavala.a_kav19 As KAV19"
        SQL += " ,tbl_001_stokkavala.a_kav20 As KAV20"
        SQL += " ,tbl_001_stokkavala.a_cuser As CUSER"
        SQL += " ,tbl_001_stokkavala.a_cdate As CDATE"
        SQL += " ,tbl_001_stokkavala.a_muser As MUSER"
        SQL += " ,tbl_001_stokkavala.a_mdate As MDATE"
        SQL += " FROM tbl_001_stokkavala"
        SQL += " LEFT OUTER JOIN tbl_user AS euser ON tbl_001_stokkavala.a_cuser = euser.a_id "
        SQL += " LEFT OUTER JOIN tbl_user AS muser ON tbl_001_stokkavala.a_muser = muser.a_id "
        ' ID is an Int64, so it goes into the text as a bare numeric literal.
        SQL += " WHERE (tbl_001_stokkavala.a_id = " & ID & ")"
        ' The longer prefix "tbl_001_01_" must be replaced first, because replacing "tbl_001_"
        ' first would also eat the start of every "tbl_001_01_" name. Here only the second
        ' replacement matches, giving KUL.tfrm followed by "stokkavala".
        SQL = SQL.Replace("tbl_001_01_", KUL.tper)
        SQL = SQL.Replace("tbl_001_", KUL.tfrm)
        ' FARE is called with 1 before the query runs and with 0 after the table is returned.
        FARE(Me, 1)
        DT = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)
        FARE(Me, 0)
        Kayit_Oku = DT
    End Function

    ''' <summary>
    ''' Overwrites every edited column of the row with the current control texts, and always sets
    ''' a_key to an empty N'' string. Single quotes are doubled, so a typed O'Neil becomes O''Neil
    ''' in the statement and is stored as O'Neil. The KAV texts are trimmed but KOD and ADI are not.
    ''' The result is whatever SQL_KOS_2005 returns.
    ''' </summary>
    Public Function Guncelle(ByVal Id As Int64) As Boolean
        Dim SQL As String = ""

        SQL = ""
        SQL = "UPDATE tbl_001_stokkavala"
        SQL &= " SET "
        SQL &= "  a_key   = N'' "
        SQL &= " ,a_kod                      = N'" & TM_KOD.Metin.Text.Replace("'", "''") & "'  "
        SQL &= " ,a_adi                      = N'" & TM_ADI.Metin.Text.Replace("'", "''") & "'  "
        SQL &= " ,a_kav1                     = N'" & Trim(TM_KAV1.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav2                     = N'" & Trim(TM_KAV2.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav3                     = N'" & Trim(TM_KAV3.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav4                     = N'" & Trim(TM_KAV4.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav5                     = N'" & Trim(TM_KAV5.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav6                     = N'" & Trim(TM_KAV6.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav7                     = N'" & Trim(TM_KAV7.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav8                     = N'" & Trim(TM_KAV8.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav9                     = N'" & Trim(TM_KAV9.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav10                    = N'" & Trim(TM_KAV10.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav11                    = N'" & Trim(TM_KAV11.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav12                    = N'" & Trim(TM_KAV12.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav13                    = N'" & Trim(TM_KAV13.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav14                    = N'" & Trim(TM_KAV14.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav15                    = N'" & Trim(TM_KAV15.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav16                    = N'" & Trim(TM_KAV16.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav17                    = N'" & Trim(TM_KAV17.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav18                    = N'" & Trim(TM_KAV18.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav19                    = N'" & Trim(TM_KAV19.Metin.Text).Replace("'", "''") & "'  "
        SQL &= " ,a_kav20                    = N'" & Trim(TM_KAV20.Metin.Text).Replace("'", "''") & "'  "
        ' ISNULL keeps an existing creator and creation time and fills them only while they are
        ' null, whereas a_muser and a_mdate are replaced on every save. Val reads leading digits
        ' only, so a KUL.KOD of "12A" writes 12 and a non-numeric code writes 0.
        SQL &= " ,a_cuser                     = ISNULL(a_cuser, " & Val(KUL.KOD) & ")  "
        ' The stored time text is TTAR.TR2UK(TTAR.TARIH), then one space, then TTAR.SAAT, and the
        ' same text is used for a_mdate.
        SQL &= " ,a_cdate                    = ISNULL(a_cdate, N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "')  "
        SQL &= " ,a_muser                     = " & Val(KUL.KOD) & "  "
        SQL &= " ,a_mdate                    = N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "'  "
        SQL &= " WHERE (a_id = " & Id & ")"

        SQL = SQL.Replace("tbl_001_01_", KUL.tper)
        SQL = SQL.Replace("tbl_001_", KUL.tfrm)
        Guncelle = SQL_KOS_2005(B_SQL, SQL, True)
    End Function

    ''' <summary>
    ''' DI "D" shows B_KAYDET for editing, and any other value hides it so the record is only
    ''' viewed. An ID of 0 means the grid's selected row supplies the id.
    ''' </summary>
    Public Sub Duzelt_Incele(ByVal DI As String, ByVal ID As Int64)
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim cDT As New DataTable

        If ID = 0 Then
            ' If reading a_id from the grid throws, ID stays 0 and the warning below ends the
            ' method.
            Try
                ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
            Catch ex As Exception
                ID = 0
            End Try
        End If

        If ID = 0 Then
            MKUTU("Düzeltilmek / İncelenmek  istenilen kayıt seçilmemiş.", "T", "Uyarı")
            Exit Sub
        End If

        DT = Kayit_Oku(ID)
        ' NULN and NULA read row 0, so an empty result must stop here before any control is
        ' filled.
        If DT.Rows.Count = 0 Then
            MKUTU("Düzeltilmek / İncelenmek istenilen kayıt bulunamıyor.", "T", "Uyarı")
            Exit Sub
        End If
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages.Item(1)
        TAB_IZIN = False
        If DI = "D" Then
            B_KAYDET.Visible = True
        Else
            B_KAYDET.Visible = False
        End If
        ' KKON shows X_ESKI_KAYIT in red, and its Tag receives the a_id read back from the
        ' database.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        KKON.Tag = NULN(DT, 0, "a_id")
        TM_KOD.Metin.Text = NULA(DT, 0, "KOD")
        TM_ADI.Metin.Text = NULA(DT, 0, "ADI")
        TM_KAV1.Metin.Text = NULA(DT, 0, "KAV1")
        TM_KAV2.Metin.Text = NULA(DT, 0, "KAV2")
        TM_KAV3.Metin.Text = NULA(DT, 0, "KAV3")
        TM_KAV4.Metin.Text = NULA(DT, 0, "KAV4")
        TM_KAV5.Metin.Text = NULA(DT, 0, "KAV5")
        TM_KAV6.Metin.Text = NULA(DT, 0, "KAV6")
        TM_KAV7.Metin.Text = NULA(DT, 0, "KAV7")
        TM_KAV8.Metin.Text = NULA(DT, 0, "KAV8")
        TM_KAV9.Metin.Text = NULA(DT, 0, "KAV9")
        TM_KAV10.Metin.Text = NULA(DT, 0, "KAV10")
        TM_KAV11.Metin.Text = NULA(DT, 0, "KAV11")
        TM_KAV12.Metin.Text = NULA(DT, 0, "KAV12")
        TM_KAV13.Metin.Text = NULA(DT, 0, "KAV13")
        TM_KAV14.Metin.Text = NULA(DT, 0, "KAV14")
        TM_KAV15.Metin.Text = NULA(DT, 0, "KAV15")
        TM_KAV16.Metin.Text = NULA(DT, 0, "KAV16")
        TM_KAV17.Metin.Text = NULA(DT, 0, "KAV17")
        TM_KAV18.Metin.Text = NULA(DT, 0, "KAV18")
        TM_KAV19.Metin.Text = NULA(DT, 0, "KAV19")
        TM_KAV20.Metin.Text = NULA(DT, 0, "KAV20")

        ' Each KAV control's Tag keeps the value as loaded while its Text can be edited; KOD and
        ' ADI get no such copy.
        TM_KAV1.Metin.Tag = NULA(DT, 0, "KAV1")
        TM_KAV2.Metin.Tag = NULA(DT, 0, "KAV2")
        TM_KAV3.Metin.Tag = NULA(DT, 0, "KAV3")
        TM_KAV4.Metin.Tag = NULA(DT, 0, "KAV4")
        TM_KAV5.Metin.Tag = NULA(DT, 0, "KAV5")
        TM_KAV6.Metin.Tag = NULA(DT, 0, "KAV6")
        TM_KAV7.Metin.Tag = NULA(DT, 0, "KAV7")
        TM_KAV8.Metin.Tag = NULA(DT, 0, "KAV8")
        TM_KAV9.Metin.Tag = NULA(DT, 0, "KAV9")
        TM_KAV10.Metin.Tag = NULA(DT, 0, "KAV10")
        TM_KAV11.Metin.Tag = NULA(DT, 0, "KAV11")
        TM_KAV12.Metin.Tag = NULA(DT, 0, "KAV12")
        TM_KAV13.Metin.Tag = NULA(DT, 0, "KAV13")
        TM_KAV14.Metin.Tag = NULA(DT, 0, "KAV14")
        TM_KAV15.Metin.Tag = NULA(DT, 0, "KAV15")
        TM_KAV16.Metin.Tag = NULA(DT, 0, "KAV16")
        TM_KAV17.Metin.Tag = NULA(DT, 0, "KAV17")
        TM_KAV18.Metin.Tag = NULA(DT, 0, "KAV18")
        TM_KAV19.Metin.Tag = NULA(DT, 0, "KAV19")
        TM_KAV20.Metin.Tag = NULA(DT, 0, "KAV20")


        TM_KOD.Focus()
    End Sub

End Class
