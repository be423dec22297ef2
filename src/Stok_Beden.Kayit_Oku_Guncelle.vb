' Loads one size-set record into the edit fields, writes those fields back with an UPDATE, and
' returns from the edit tab to the list. Duzelt_Incele takes an id, or the selected grid row,
' calls Kayit_Oku and fills TM_KOD, TM_ADI and twenty size fields on tab 1; Guncelle builds its
' UPDATE from those same fields. B_KAPAT_Click goes back to tab 0, reruns the search through B_BUL
' and reselects the earlier row. Both queries rewrite their table prefixes through KUL.tper and
' KUL.tfrm before running, and TAB_IZIN is True only while the code itself switches tabs.
Imports eyaz.eyazdll4
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Public Class Stok_Beden
    Inherits System.Windows.Forms.Form

    Public Sub B_KAPAT_Click(sender As Object, e As EventArgs) Handles B_KAPAT.Click
        ' With Tag "BF" the form resets Tag to "0" and disposes itself instead of going back to
        ' the list tab.
        If Me.Tag = "BF" Then
            Me.Tag = "0"
            Me.Dispose()
        Else
            TAB_IZIN = True
            TabControl1.SelectedTab = TabControl1.TabPages(0)
            TAB_IZIN = False
            ' The selected row index is read before B_BUL reloads the grid so that it can be
            ' reselected afterwards; if reading it fails, row 0 is used.
            Dim SS1 As Integer = 0
            Try
                SS1 = XGrid1.X_Secili_Satir
            Catch ex As Exception
                SS1 = 0
            End Try
            B_BUL.PerformClick()
            ' Reselection is best effort: if the old index no longer fits the reloaded grid, the
            ' exception is swallowed and the grid keeps whatever state the reload left.
            Try
                XGrid1.GridView1.ClearSelection()
                XGrid1.X_Secili_Satir = SS1
                XGrid1.Focus()
                XGrid1.GridView1.SelectRow(SS1)
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Columns are aliased KOD, ADI and BED1 to BED20, and Duzelt_Incele reads them by those
    ''' aliases, so renaming one here means changing it there too. For ID 42 the filter becomes
    ''' WHERE (tbl_001_stokbeden.a_id = 42).
    ''' </summary>
    Public Function Kayit_Oku(ByVal ID As Int64) As DataTable
        Dim SQL As String = ""
        Dim TBL1 As New DataTable
        SQL = ""
        SQL = "SELECT "
        SQL += " tbl_001_stokbeden.a_id As a_id"
        SQL += " ,tbl_001_stokbeden.a_key As a_key"
        SQL += " ,tbl_001_stokbeden.a_kod As KOD"
        SQL += " ,tbl_001_stokbeden.a_adi As ADI"
        SQL += " ,tbl_001_stokbeden.a_bed1 As BED1"
        SQL += " ,tbl_001_stokbeden.a_bed2 As BED2"
        SQL += " ,tbl_001_stokbeden.a_bed3 As BED3"
        SQL += " ,tbl_001_stokbeden.a_bed4 As BED4"
        SQL += " ,tbl_001_stokbeden.a_bed5 As BED5"
        SQL += " ,tbl_001_stokbeden.a_bed6 As BED6"
        SQL += " ,tbl_001_stokbeden.a_bed7 As BED7"
        SQL += " ,tbl_001_stokbeden.a_bed8 As BED8"
        SQL += " ,tbl_001_stokbeden.a_bed9 As BED9"
        SQL += " ,tbl_001_stokbeden.a_bed10 As BED10"
        SQL += " ,tbl_001_stokbeden.a_bed11 As BED11"
        SQL += " ,tbl_001_stokbeden.a_bed12 As BED12"
        SQL += " ,tbl_001_stokbeden.a_bed13 As BED13"
        SQL += " ,tbl_001_stokbeden.a_bed14 As BED14"
        SQL += " ,tbl_001_stokbeden.a_bed15 As BED15"
        SQL += " ,tbl_001_stokbeden.a_bed16 As BED16"
        SQL += " ,tbl_001_stokbeden.a_bed17 As BED17"
        SQL += " ,tbl_001_stokbeden.a_bed18 As BED18"
        SQL += " ,tbl_001_stokbeden.a_bed19 As BED19"
        SQL += " ,tbl_001_stokbeden.a_bed20 As BED20"
        SQL += " ,tbl_001_stokbeden.a_cuser As CUSER"
        SQL += " ,tbl_001_stokbeden.a_cdate As CDATE"
        SQL += " ,tbl_001_stokbeden.a_muser As MUSER"
        SQL += " ,tbl_001_stokbeden.a_mdate As MDATE"
        SQL += " FROM tbl_001_stokbeden"
        ' Neither joined tbl_user alias contributes a selected column.
        SQL += " LEFT OUTER JOIN tbl_user AS TBL_EUSER ON tbl_001_stokbeden.a_cuser = TBL_EUSER.a_id "
        SQL += " LEFT OUTER JOIN tbl_user AS TBL_GUSER ON tbl_001_stokbeden.a_muser = TBL_GUSER.a_id "
        SQL += " WHERE (tbl_001_stokbeden.a_id = " & ID & ")"
        ' The longer prefix tbl_001_01_ is replaced first because replacing tbl_001_ first would
        ' also eat the start of it. This query only contains tbl_001_stokbeden, so only the second
        ' replacement applies: the name becomes KUL.tfrm followed by stokbeden.
        SQL = SQL.Replace("tbl_001_01_", KUL.tper)
        SQL = SQL.Replace("tbl_001_", KUL.tfrm)
        ' FARE is called with 1 before the query and 0 after it, bracketing the call.
        FARE(Me, 1)
        TBL1 = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)
        FARE(Me, 0)
        Kayit_Oku = TBL1
    End Function
    ''' <summary>
    ''' Returns whatever SQL_KOS_2005 reports for the statement. Single quotes are doubled inside
    ''' every value, so O'Neil is sent as N'O''Neil'. The twenty size fields are trimmed, but KOD
    ''' and ADI are sent as typed.
    ''' </summary>
    Public Function Guncelle(ByVal Id As Int64) As Boolean
        Dim SQL As String = ""
        SQL = ""
        SQL = "UPDATE tbl_001_stokbeden"
        SQL += " SET "
        ' a_key is set to an empty string on every update, whatever it held before.
        SQL += "  a_key   = N'' "
        SQL += " ,a_kod                      = N'" & TM_KOD.Metin.Text.Replace("'", "''") & "'  "
        SQL += " ,a_adi                      = N'" & TM_ADI.Metin.Text.Replace("'", "''") & "'  "
        SQL += " ,a_bed1                     = N'" & Trim(TM_BED1.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed2                     = N'" & Trim(TM_BED2.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed3                     = N'" & Trim(TM_BED3.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed4                     = N'" & Trim(TM_BED4.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed5                     = N'" & Trim(TM_BED5.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed6                     = N'" & Trim(TM_BED6.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed7                     = N'" & Trim(TM_BED7.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed8                     = N'" & Trim(TM_BED8.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed9                     = N'" & Trim(TM_BED9.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed10                    = N'" & Trim(TM_BED10.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed11                    = N'" & Trim(TM_BED11.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed12                    = N'" & Trim(TM_BED12.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed13                    = N'" & Trim(TM_BED13.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed14                    = N'" & Trim(TM_BED14.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed15                    = N'" & Trim(TM_BED15.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed16                    = N'" & Trim(TM_BED16.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed17                    = N'" & Trim(TM_BED17.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed18                    = N'" & Trim(TM_BED18.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed19                    = N'" & Trim(TM_BED19.Metin.Text).Replace("'", "''") & "'  "
        SQL += " ,a_bed20                    = N'" & Trim(TM_BED20.Metin.Text).Replace("'", "''") & "'  "
        ' ISNULL keeps an existing creator and creation date and fills them only when they are
        ' null. The modifier fields below are overwritten on every save. Val turns a non-numeric
        ' KUL.KOD into 0.
        SQL += " ,a_cuser                     = ISNULL(a_cuser, " & Val(KUL.KOD) & ")  "
        ' The timestamp text is TTAR.TR2UK(TTAR.TARIH), then a space, then TTAR.SAAT, and the same
        ' text is used for a_mdate.
        SQL += " ,a_cdate                    = ISNULL(a_cdate, N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "')  "
        SQL += " ,a_muser                     = " & Val(KUL.KOD) & "  "
        SQL += " ,a_mdate                    = N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "'  "
        SQL += " WHERE (a_id = " & Id & ")"
        SQL = SQL.Replace("tbl_001_01_", KUL.tper)
        SQL = SQL.Replace("tbl_001_", KUL.tfrm)
        Guncelle = SQL_KOS_2005(B_SQL, SQL, True)
    End Function
    ''' <summary>
    ''' DI "D" opens the record for editing by showing B_KAYDET; any other value shows it with the
    ''' save button hidden. An ID of 0 means "take the grid's selected row".
    ''' </summary>
    Public Sub Duzelt_Incele(ByVal DI As String, ByVal ID As Int64)
        Dim SQL As String = ""
        Dim TBL1 As New DataTable
        Dim TBL2 As New DataTable
        If ID = 0 Then
            Try
                ' If no row is selected or the lookup throws, ID stays 0 and the warning below
                ' ends the method before any tab change.
                ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
            Catch ex As Exception
                ID = 0
            End Try
        End If
        If ID = 0 Then
            MKUTU("Düzeltilmek / İncelenmek  istenilen kayıt seçilmemiş.", "T", "Uyarı")
            Exit Sub
        End If
        TBL1 = Kayit_Oku(ID)
        ' An empty result, for example when the row no longer exists, stops here so that row 0 is
        ' never read from an empty table.
        If TBL1.Rows.Count = 0 Then
            MKUTU("Düzeltilmek / İncelenmek istenilen kayıt bulunamıyor.", "T", "Uyarı")
            Exit Sub
        End If
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
        If DI = "D" Then
            B_KAYDET.Visible = True
        Else
            B_KAYDET.Visible = False
        End If
        ' KKON shows the existing-record label in red, and its Tag holds the a_id read back from
        ' the database rather than the ID argument.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        KKON.Tag = NULN(TBL1, 0, "a_id")
        TM_KOD.Metin.Text = NULA(TBL1, 0, "KOD")
        TM_ADI.Metin.Text = NULA(TBL1, 0, "ADI")
        TM_BED1.Metin.Text = NULA(TBL1, 0, "BED1")
        TM_BED2.Metin.Text = NULA(TBL1, 0, "BED2")
        TM_BED3.Metin.Text = NULA(TBL1, 0, "BED3")
        TM_BED4.Metin.Text = NULA(TBL1, 0, "BED4")
        TM_BED5.Metin.Text = NULA(TBL1, 0, "BED5")
        TM_BED6.Metin.Text = NULA(TBL1, 0, "BED6")
        TM_BED7.Metin.Text = NULA(TBL1, 0, "BED7")
        TM_BED8.Metin.Text = NULA(TBL1, 0, "BED8")
        TM_BED9.Metin.Text = NULA(TBL1, 0, "BED9")
        TM_BED10.Metin.Text = NULA(TBL1, 0, "BED10")
        TM_BED11.Metin.Text = NULA(TBL1, 0, "BED11")
        TM_BED12.Metin.Text = NULA(TBL1, 0, "BED12")
        TM_BED13.Metin.Text = NULA(TBL1, 0, "BED13")
        TM_BED14.Metin.Text = NULA(TBL1, 0, "BED14")
        TM_BED15.Metin.Text = NULA(TBL1, 0, "BED15")
        TM_BED16.Metin.Text = NULA(TBL1, 0, "BED16")
        TM_BED17.Metin.Text = NULA(TBL1, 0, "BED17")
        TM_BED18.Metin.Text = NULA(TBL1, 0, "BED18")
        TM_BED19.Metin.Text = NULA(TBL1, 0, "BED19")
        TM_BED20.Metin.Text = NULA(TBL1, 0, "BED20")

        ' Each size field's Tag keeps the value as loaded, so it stays available after the user
        ' edits the text; TM_KOD and TM_ADI get no such copy.
        TM_BED1.Metin.Tag = NULA(TBL1, 0, "BED1")
        TM_BED2.Metin.Tag = NULA(TBL1, 0, "BED2")
        TM_BED3.Metin.Tag = NULA(TBL1, 0, "BED3")
        TM_BED4.Metin.Tag = NULA(TBL1, 0, "BED4")
        TM_BED5.Metin.Tag = NULA(TBL1, 0, "BED5")
        TM_BED6.Metin.Tag = NULA(TBL1, 0, "BED6")
        TM_BED7.Metin.Tag = NULA(TBL1, 0, "BED7")
        TM_BED8.Metin.Tag = NULA(TBL1, 0, "BED8")
        TM_BED9.Metin.Tag = NULA(TBL1, 0, "BED9")
        TM_BED10.Metin.Tag = NULA(TBL1, 0, "BED10")
        TM_BED11.Metin.Tag = NULA(TBL1, 0, "BED11")
        TM_BED12.Metin.Tag = NULA(TBL1, 0, "BED12")
        TM_BED13.Metin.Tag = NULA(TBL1, 0, "BED13")
        TM_BED14.Metin.Tag = NULA(TBL1, 0, "BED14")
        TM_BED15.Metin.Tag = NULA(TBL1, 0, "BED15")
        TM_BED16.Metin.Tag = NULA(TBL1, 0, "BED16")
        TM_BED17.Metin.Tag = NULA(TBL1, 0, "BED17")
        TM_BED18.Metin.Tag = NULA(TBL1, 0, "BED18")
        TM_BED19.Metin.Tag = NULA(TBL1, 0, "BED19")
        TM_BED20.Metin.Tag = NULA(TBL1, 0, "BED20")
        ' Focus goes to the code field once every field is filled, so the text set above is
        ' already in place when it takes focus.
        TM_KOD.Focus()
    End Sub
End Class
