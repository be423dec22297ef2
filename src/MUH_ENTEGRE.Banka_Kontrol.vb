' Checks the accounting codes on every row of the bank-transaction grid XGrid4, marks rows whose
' codes cannot be resolved, and lists them in an error panel. BANKA_KONTROL first loads default
' accounts for the firm and the ComboBox5 selection from the cash, bank and current-account
' settings tables. It then walks the grid rows and picks its checks by each row's a_tur value.
' Each check uses the row's own code when one is filled in and falls back to a default otherwise,
' with genel.MuhPlnVarYok deciding whether the code exists. Grid writes and Hata_Ekle calls are
' wrapped by the shared SW flag, and the row count of DT_Hata at the end decides whether Panel5 is
' shown.
Imports DevExpress.XtraGrid.Views.Base
Imports System.Windows.Forms
Imports eyaz

Partial Public Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; its results are the "X" marks written into the
    ''' grid's error columns, the Hata_Ekle calls, and the visibility of Panel5.
    ''' </summary>
    Public Sub BANKA_KONTROL()
        Dim sorgu As String = ""
        Dim DT As New DataTable
        Dim DTG As New DataTable
        Dim say As Integer = 0
        Dim say2 As Integer = 0
        Dim KUR As Double = 0
        Dim ALC As String = ""
        Dim SAT As String = ""
        Dim BH As String = ""
        Dim KH As String = ""
        Dim CarId As String = ""
        Dim KasaId As String = ""
        Dim tur As Integer = 0
        Dim varmi As Boolean = False
        ' kasa hesabı bul
        sorgu = ""
        ' All three settings lookups filter on the same firm and the same ComboBox5 selection, so
        ' changing that combo changes every fallback account used below.
        sorgu = "SELECT a_fid, a_sabid, a_gvmal"
        sorgu += " FROM tbl_me_kasa"
        ' The selection is passed through Val, so it is put into the SQL text as a number rather
        ' than as a quoted string.
        sorgu += " WHERE (a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox5.SelectedValue) & ")"
        DT = eyazdll4.SQL_TABLO(sorgu, "DT", False, False, False)
        ' KasaId is the fallback cash account, used only for rows of type 25 or 26 whose kasamkod
        ' is empty.
        KasaId = eyazdll4.NULA(DT, 0, "a_gvmal")

        ' banka kartı cari hesap bul
        sorgu = ""
        sorgu = "SELECT a_fid, a_sabid, a_carihesap, a_komisyonhes, a_hazirdeghes"
        sorgu += " FROM tbl_me_banka"
        sorgu += " WHERE (a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox5.SelectedValue) & ")"
        DT = eyazdll4.SQL_TABLO(sorgu, "DT", False, False, False)
        ' BH is the fallback for the row's own bank account (bankamkod) on every row, and also for
        ' the counter bank account (vbankamkod) on type 67 rows.
        BH = eyazdll4.NULA(DT, 0, "a_carihesap")
        ' CarId, despite its name, holds a_hazirdeghes and is the fallback for bankahdmkod on type
        ' 65 and 97 rows.
        CarId = eyazdll4.NULA(DT, 0, "a_hazirdeghes")
        ' KH is the fallback commission account, used only for type 66 rows with an empty
        ' bankakomkod.
        KH = eyazdll4.NULA(DT, 0, "a_komisyonhes")

        ' cari hesap bul
        sorgu = ""
        sorgu = "SELECT a_fid, a_sabid, a_alici, a_aliciuv, a_satici, a_saticiuv"
        sorgu += " FROM tbl_me_cari "
        sorgu += " WHERE (a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox5.SelectedValue) & ")"
        DT = eyazdll4.SQL_TABLO(sorgu, "DT", False, False, False)
        ' The pairing is crossed: ALC (a_alici) backs an empty satiskod on types 28 and 74, while
        ' SAT (a_satici) backs an empty aliskod on types 27 and 65.
        ALC = eyazdll4.NULA(DT, 0, "a_alici")
        SAT = eyazdll4.NULA(DT, 0, "a_satici")
        '**************************************************         xgrid
        For say = 0 To XGrid4.X_RowCount - 1
            ' The type blocks below are separate Ifs, not an ElseIf chain, so one row can match
            ' several of them; for example, a type 65 row is checked for aliskod and then for
            ' bankahdmkod, and every row also gets the final bankamkod check.
            tur = XGrid4.X_NULN(say, "a_tur")
            ' For a type 67 row the counter bank is found through the nakitgc record whose a_yerid
            ' is this row's a_id, with a_yertur 67 and a_tur 68. Its bank code, name and plan
            ' account are then copied into the row.
            If tur = 67 Then
                sorgu = ""
                sorgu = "SELECT "
                sorgu += " NGC.a_banka_id AS a_vbanka_id, "
                sorgu += " banka.a_kod AS vbanka_kod, "
                sorgu += " banka.a_adi AS vbanka_adi, "
                sorgu += " muhpln.a_kod AS vbankamkod, "
                sorgu += " muhpln.a_adi AS vbankamadi"
                sorgu += " FROM " & eyazdll4.KUL.TPER & "nakitgc AS NGC"
                sorgu += " LEFT OUTER JOIN " & eyazdll4.KUL.TFRM & "banka AS banka ON NGC.a_banka_id = banka.a_id"
                sorgu += " LEFT OUTER JOIN " & eyazdll4.KUL.TFRM & "muhpln AS muhpln ON banka.a_hpid = muhpln.a_id"
                ' TPER and TFRM are prefixed to the table names, so nakitgc is read from the
                ' period-prefixed table while banka and muhpln come from the firm-prefixed ones.
                sorgu += " WHERE (NGC.a_yerid = " & XGrid4.X_NULN(say, "a_id") & ") AND (NGC.a_yertur = 67) AND (NGC.a_tur = 68)"
                DT = eyazdll4.SQL_TABLO(sorgu, "DT", False, False, False)
                ' SW is shared with the rest of the form. If it is already set when any guarded
                ' block is reached, the whole method returns at once, so the remaining rows are
                ' not checked and Panel5 is left as it was.
                If SW = True Then Exit Sub
                SW = True
                ' These writes must come before the second type 67 block further down, because
                ' that block tests the vbankamkod value placed here.
                XGrid4.GridView1.SetRowCellValue(say, "a_vbanka_id", eyazdll4.NULN(DT, 0, "a_vbanka_id"))
                XGrid4.GridView1.SetRowCellValue(say, "vbanka_kod", eyazdll4.NULA(DT, 0, "Vbanka_kod"))
                XGrid4.GridView1.SetRowCellValue(say, "vbanka_adi", eyazdll4.NULA(DT, 0, "Vbanka_adi"))
                XGrid4.GridView1.SetRowCellValue(say, "vbankamkod", eyazdll4.NULA(DT, 0, "vbankamkod"))
                XGrid4.GridView1.SetRowCellValue(say, "vbankamadi", eyazdll4.NULA(DT, 0, "vbankamadi"))
                ' c_id is written as the string "0" here and in the clearing blocks below.
                XGrid4.GridView1.SetRowCellValue(say, "c_id", "0")
                SW = False
            End If
            If tur = 27 Or tur = 65 Then
                ' Example: a type 27 row with an empty aliskod and an empty SAT gets hata = "X"
                ' and a Cari entry; if SAT is set but MuhPlnVarYok(SAT) returns "", the result is
                ' the same; a filled aliskod is tested directly and SAT is ignored.
                If XGrid4.X_NULA(say, "aliskod") = "" Then
                    If SAT = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hata", "X")
                        Call Hata_Ekle("Cari", eyazdll4.NULN(XGrid4, say, "cari_id"), eyazdll4.NULA(XGrid4, say, "cari_kod"), eyazdll4.NULA(XGrid4, say, "cari_adi"))
                        SW = False
                    Else
                        ' A "" result from genel.MuhPlnVarYok counts as "account not found"
                        ' everywhere in this method; any other result passes.
                        If genel.MuhPlnVarYok(SAT) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid4.GridView1.SetRowCellValue(say, "hata", "X")
                            Call Hata_Ekle("Cari", eyazdll4.NULN(XGrid4, say, "cari_id"), eyazdll4.NULA(XGrid4, say, "cari_kod"), eyazdll4.NULA(XGrid4, say, "cari_adi"))
                            SW = False
                        End If
                    End If
                Else
                    ' When the row has its own code, only that code is tested. A bad row code is
                    ' not replaced by the default even if the default would pass.
                    If genel.MuhPlnVarYok(XGrid4.X_NULA(say, "aliskod")) = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hata", "X")
                        Call Hata_Ekle("Cari", eyazdll4.NULN(XGrid4, say, "cari_id"), eyazdll4.NULA(XGrid4, say, "cari_kod"), eyazdll4.NULA(XGrid4, say, "cari_adi"))
                        SW = False
                    End If
                End If
            End If
            ' Types 28 and 74 follow the same pattern as types 27 and 65, but test satiskod with
            ' ALC as the fallback.
            If tur = 28 Or tur = 74 Then
                If XGrid4.X_NULA(say, "satiskod") = "" Then
                    If ALC = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hata", "X")
                        Call Hata_Ekle("Cari", eyazdll4.NULN(XGrid4, say, "cari_id"), eyazdll4.NULA(XGrid4, say, "cari_kod"), eyazdll4.NULA(XGrid4, say, "cari_adi"))
                        SW = False
                    Else
                        If genel.MuhPlnVarYok(ALC) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid4.GridView1.SetRowCellValue(say, "hata", "X")
                            Call Hata_Ekle("Cari", eyazdll4.NULN(XGrid4, say, "cari_id"), eyazdll4.NULA(XGrid4, say, "cari_kod"), eyazdll4.NULA(XGrid4, say, "cari_adi"))
                            SW = False
                        End If
                    End If
                Else
                    If genel.MuhPlnVarYok(XGrid4.X_NULA(say, "satiskod")) = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hata", "X")
                        Call Hata_Ekle("Cari", eyazdll4.NULN(XGrid4, say, "cari_id"), eyazdll4.NULA(XGrid4, say, "cari_kod"), eyazdll4.NULA(XGrid4, say, "cari_adi"))
                        SW = False
                    End If
                End If
            End If
            'tahsilata girdiği yerde hesap yok kasadan bulucak
            If tur = 25 Or tur = 26 Then
                ' The cari, purchase and sales columns are blanked for type 25 and 26 rows before
                ' the cash check. Because this runs after the 27/65 and 28/74 blocks, it removes
                ' any values a row might have shown there.
                If SW = True Then Exit Sub
                SW = True
                XGrid4.GridView1.SetRowCellValue(say, "c_id", "0")
                XGrid4.GridView1.SetRowCellValue(say, "cari_kod", "")
                XGrid4.GridView1.SetRowCellValue(say, "cari_adi", "")
                XGrid4.GridView1.SetRowCellValue(say, "a_hpid", "0")
                XGrid4.GridView1.SetRowCellValue(say, "aliskod", "")
                XGrid4.GridView1.SetRowCellValue(say, "alisadi", "")
                XGrid4.GridView1.SetRowCellValue(say, "a_hpidsat", "0")
                XGrid4.GridView1.SetRowCellValue(say, "satiskod", "")
                XGrid4.GridView1.SetRowCellValue(say, "satisadi", "")
                SW = False
                ' The cash check follows the usual order: use the row's kasamkod if it is present,
                ' otherwise KasaId, and mark hatakasa and add a Kasa entry when neither resolves.
                If XGrid4.X_NULA(say, "kasamkod") = "" Then
                    If KasaId = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hatakasa", "X")
                        ' Cash errors are keyed by the row's kasa_id, kasa_kod and kasa_adi, not
                        ' by its cari fields.
                        Call Hata_Ekle("Kasa", eyazdll4.NULN(XGrid4, say, "kasa_id"), eyazdll4.NULA(XGrid4, say, "kasa_kod"), eyazdll4.NULA(XGrid4, say, "kasa_adi"))
                        SW = False
                    Else
                        If genel.MuhPlnVarYok(KasaId) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid4.GridView1.SetRowCellValue(say, "hatakasa", "X")
                            Call Hata_Ekle("Kasa", eyazdll4.NULN(XGrid4, say, "kasa_id"), eyazdll4.NULA(XGrid4, say, "kasa_kod"), eyazdll4.NULA(XGrid4, say, "kasa_adi"))
                            SW = False
                        End If
                    End If
                Else
                    If genel.MuhPlnVarYok(XGrid4.X_NULA(say, "kasamkod")) = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hatakasa", "X")
                        Call Hata_Ekle("Kasa", eyazdll4.NULN(XGrid4, say, "kasa_id"), eyazdll4.NULA(XGrid4, say, "kasa_kod"), eyazdll4.NULA(XGrid4, say, "kasa_adi"))
                        SW = False
                    End If
                End If
            End If
            '*************************************
            If tur = 65 Or tur = 97 Then
                ' Types 65 and 97 check the row's bankahdmkod against CarId and report failures
                ' under Banka, using the row's banka_id, banka_kod and banka_adi.
                If XGrid4.X_NULA(say, "bankahdmkod") = "" Then
                    If CarId = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hatahd", "X")
                        Call Hata_Ekle("Banka", eyazdll4.NULN(XGrid4, say, "banka_id"), eyazdll4.NULA(XGrid4, say, "banka_kod"), eyazdll4.NULA(XGrid4, say, "banka_adi"))
                        SW = False
                    Else
                        If genel.MuhPlnVarYok(CarId) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid4.GridView1.SetRowCellValue(say, "hatahd", "X")
                            Call Hata_Ekle("Banka", eyazdll4.NULN(XGrid4, say, "banka_id"), eyazdll4.NULA(XGrid4, say, "banka_kod"), eyazdll4.NULA(XGrid4, say, "banka_adi"))
                            SW = False
                        End If
                    End If
                Else
                    If genel.MuhPlnVarYok(XGrid4.X_NULA(say, "bankahdmkod")) = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hatahd", "X")
                        Call Hata_Ekle("Banka", eyazdll4.NULN(XGrid4, say, "banka_id"), eyazdll4.NULA(XGrid4, say, "banka_kod"), eyazdll4.NULA(XGrid4, say, "banka_adi"))
                        SW = False
                    End If
                End If
            End If
            ' Only type 66 rows get the commission check, which marks hatakom on failure.
            If tur = 66 Then
                If XGrid4.X_NULA(say, "bankakomkod") = "" Then
                    If KH = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hatakom", "X")
                        Call Hata_Ekle("Banka", eyazdll4.NULN(XGrid4, say, "banka_id"), eyazdll4.NULA(XGrid4, say, "banka_kod"), eyazdll4.NULA(XGrid4, say, "banka_adi"))
                        SW = False
                    Else
                        If genel.MuhPlnVarYok(KH) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid4.GridView1.SetRowCellValue(say, "hatakom", "X")
                            Call Hata_Ekle("Banka", eyazdll4.NULN(XGrid4, say, "banka_id"), eyazdll4.NULA(XGrid4, say, "banka_kod"), eyazdll4.NULA(XGrid4, say, "banka_adi"))
                            SW = False
                        End If
                    End If
                Else
                    If genel.MuhPlnVarYok(XGrid4.X_NULA(say, "bankakomkod")) = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hatakom", "X")
                        Call Hata_Ekle("Banka", eyazdll4.NULN(XGrid4, say, "banka_id"), eyazdll4.NULA(XGrid4, say, "banka_kod"), eyazdll4.NULA(XGrid4, say, "banka_adi"))
                        SW = False
                    End If
                End If
            End If
            'bankalar arası islemler
            If tur = 90 Or tur = 91 Then
                ' Types 90 and 91 have no fallback account, so an empty bankaislkod fails on its
                ' own. These failures set only hataisl and never call Hata_Ekle, so they add
                ' nothing to DT_Hata and cannot by themselves make Panel5 visible.
                If XGrid4.X_NULA(say, "bankaislkod") = "" Then
                    If SW = True Then Exit Sub
                    SW = True
                    XGrid4.GridView1.SetRowCellValue(say, "hataisl", "X")
                    SW = False
                Else
                    If genel.MuhPlnVarYok(XGrid4.X_NULA(say, "bankaislkod")) = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hataisl", "X")
                        SW = False
                    End If
                End If
            End If
            '**************************************************
            'bankalar arası virman ise
            If tur = 67 Then
                ' The second type 67 block blanks the cari and purchase/sales columns. It then
                ' checks the counter bank account that the first type 67 block just loaded.
                If SW = True Then Exit Sub
                SW = True
                XGrid4.GridView1.SetRowCellValue(say, "c_id", "0")
                XGrid4.GridView1.SetRowCellValue(say, "cari_kod", "")
                XGrid4.GridView1.SetRowCellValue(say, "cari_adi", "")
                XGrid4.GridView1.SetRowCellValue(say, "a_hpid", "0")
                XGrid4.GridView1.SetRowCellValue(say, "aliskod", "")
                XGrid4.GridView1.SetRowCellValue(say, "alisadi", "")
                XGrid4.GridView1.SetRowCellValue(say, "a_hpidsat", "0")
                XGrid4.GridView1.SetRowCellValue(say, "satiskod", "")
                XGrid4.GridView1.SetRowCellValue(say, "satisadi", "")
                SW = False
                ' An empty vbankamkod means the nakitgc lookup found no bank plan account, and BH
                ' is then tried in its place. Failures are reported with the vbanka_* fields of
                ' the counter bank.
                If XGrid4.X_NULA(say, "vbankamkod") = "" Then
                    If BH = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hatak", "X")
                        Call Hata_Ekle("Banka", eyazdll4.NULN(XGrid4, say, "vbanka_id"), eyazdll4.NULA(XGrid4, say, "vbanka_kod"), eyazdll4.NULA(XGrid4, say, "vbanka_adi"))
                        SW = False
                    Else
                        If genel.MuhPlnVarYok(BH) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid4.GridView1.SetRowCellValue(say, "hatak", "X")
                            Call Hata_Ekle("Banka", eyazdll4.NULN(XGrid4, say, "vbanka_id"), eyazdll4.NULA(XGrid4, say, "vbanka_kod"), eyazdll4.NULA(XGrid4, say, "vbanka_adi"))
                            SW = False
                        End If
                    End If
                Else
                    If genel.MuhPlnVarYok(XGrid4.X_NULA(say, "vbankamkod")) = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hatak", "X")
                        Call Hata_Ekle("Banka", eyazdll4.NULN(XGrid4, say, "vbanka_id"), eyazdll4.NULA(XGrid4, say, "vbanka_kod"), eyazdll4.NULA(XGrid4, say, "vbanka_adi"))
                        SW = False
                    End If
                End If
            End If
            '**************************************************
            If XGrid4.X_NULA(say, "bankamkod") = "" Then
                ' This check applies to every row whatever its a_tur. It tests the row's own
                ' bankamkod and falls back to BH when that is empty. On a type 67 row where both
                ' bank checks fail, hatak is set twice and two Banka entries are added.
                If BH = "" Then
                    If SW = True Then Exit Sub
                    SW = True
                    XGrid4.GridView1.SetRowCellValue(say, "hatak", "X")
                    ' Here the id comes from a_banka_id, while the earlier Banka reports use
                    ' banka_id or vbanka_id.
                    Call Hata_Ekle("Banka", eyazdll4.NULN(XGrid4, say, "a_banka_id"), eyazdll4.NULA(XGrid4, say, "banka_kod"), eyazdll4.NULA(XGrid4, say, "banka_adi"))
                    SW = False
                Else
                    If genel.MuhPlnVarYok(BH) = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid4.GridView1.SetRowCellValue(say, "hatak", "X")
                        Call Hata_Ekle("Banka", eyazdll4.NULN(XGrid4, say, "a_banka_id"), eyazdll4.NULA(XGrid4, say, "banka_kod"), eyazdll4.NULA(XGrid4, say, "banka_adi"))
                        SW = False
                    End If
                End If
            Else
                If genel.MuhPlnVarYok(XGrid4.X_NULA(say, "bankamkod")) = "" Then
                    If SW = True Then Exit Sub
                    SW = True
                    XGrid4.GridView1.SetRowCellValue(say, "hatak", "X")
                    Call Hata_Ekle("Banka", eyazdll4.NULN(XGrid4, say, "a_banka_id"), eyazdll4.NULA(XGrid4, say, "banka_kod"), eyazdll4.NULA(XGrid4, say, "banka_adi"))
                    SW = False
                End If
            End If
        Next
        ' DT_Hata is never cleared in this method, so its row count covers whatever it already
        ' held plus anything Hata_Ekle added during the loop. When it has rows, it is bound to
        ' DGV_Hata and Panel5 is shown; otherwise Panel5 is hidden.
        If DT_Hata.Rows.Count <> 0 Then
            DGV_Hata.DataSource = DT_Hata
            Panel5.Visible = True
        Else
            Panel5.Visible = False
        End If
    End Sub
End Class
