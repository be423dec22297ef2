' A caller sets the public E_ fields, calls Hazirlan with the reference card, then shows the form.
' Hazirlan fills LISTE and ALTLAR_VAR, and the Load handler reads both, so the form must not be
' shown before Hazirlan. The grid edits LISTE in place, and XKAYIT_Click writes it back as
' sub-lines. The form hides instead of closing, so the caller can still read Tag ("1" saved, "0"
' otherwise) and T_MIK afterwards.
Imports eyaz.eyazdll4

''' <summary>
''' The colour / size / cut (renk, beden, kavala) quantities of one line of a document whose stock
''' is a reference card (a_reftip "A"): its variant cards (a_refstokid) are listed with the
''' quantities of the line's sub-lines (a_refsira = the line's a_sira), or, when it has none, of
''' the assortment the line carries (E_Asorti_Id times E_Asorti_Miktar). Tamam writes the
''' sub-lines again, hands the total back in T_MIK and sets Tag to "1". E_MODUL names the
''' document: "SIRS" a sales waybill (stkcdet), "AIRS" a purchase waybill (stkgdet), "DPTRANS" a
''' depot transfer (stkhdet, the out record 49 and the in record 50 into E_DepoId, whose depot
''' quantities move with the sub-lines).
''' </summary>
Public Class STOK_RBK_GC
    ''' <summary>
    ''' The caller sets E_Tur, E_Id and E_Sira to identify the parent line, and every query here
    ''' filters on them; E_DepoId only matters for the incoming transfer record.
    ''' </summary>
    Public E_Tur As Long = 0
    Public E_Id As Long = 0
    Public E_Sira As Long = 0
    Public E_DepoId As Long = 0
    Public E_MODUL As String = ""
    Public E_Asorti_Id As Long = 0
    Public E_Asorti_Miktar As Double = 0
    ''' <summary>
    ''' This is the output and is only set on a successful save: the sum of the listed quantities in
    ''' the line's own unit, not multiplied by the unit factor.
    ''' </summary>
    Public T_MIK As Double = 0
    Private ANA_STOK As Long = 0
    Private LISTE As DataTable
    ''' <summary>
    ''' This is true when Hazirlan found stored sub-lines; the Load handler then skips seeding from
    ''' the assortment, so saved quantities are never overwritten.
    ''' </summary>
    Private ALTLAR_VAR As Boolean = False

    Public Sub New()
        InitializeComponent()
        Dim Yzta9 As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        ' The field names given here must match the column aliases of the LISTE query in Hazirlan
        ' (sid, a_kod, ..., miktar), because the grid binds straight to that table.
        DGV1.X_Kolon_Ekle("T", 0, "Stok Id", "sid", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 1, "Stok Kodu", "a_kod", 110, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 2, "Stok Adı", "a_adi", 180, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 3, "Renk", "a_renkadi", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 4, "Beden", "a_beden", 70, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 5, "Kavala", "a_kavala", 70, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 6, "Miktar", "miktar", 80, 20, "0", "##,##0.###", 4, False, True, Color.White, Color.Blue, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Tasarim_Yukle()
    End Sub

    ''' <summary>
    ''' Any module other than AIRS or DPTRANS, including SIRS or an empty string, uses the sales
    ''' detail table.
    ''' </summary>
    Private Function Tablo() As String
        Select Case E_MODUL
            Case "AIRS" : Return KUL.tper & "stkgdet"
            Case "DPTRANS" : Return KUL.tper & "stkhdet"
            Case Else : Return KUL.tper & "stkcdet"
        End Select
    End Function

    ''' <summary>Lists the variants of the reference card StokId with the line's sub-line quantities.</summary>
    Public Sub Hazirlan(ByVal StokId As Long)
        Dim DT As DataTable
        ANA_STOK = StokId
        ' Tag stays "0" until XKAYIT_Click finishes, so a caller that sees the form hidden without
        ' "1" knows nothing was saved.
        Me.Tag = "0"
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kod, a_adi FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", StokId)
            Label1.Text = NULA(DT, 0, "a_kod")
            Label2.Text = NULA(DT, 0, "a_adi")
            ' The constant 0.0 gives every variant a numeric miktar column that starts at zero;
            ' Miktar_Yaz then adds onto it.
            LISTE = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id AS sid, a_kod, a_adi, a_renkadi, a_beden, a_kavala, 0.0 AS miktar FROM " & KUL.tfrm & "stok WHERE a_refstokid = @ID ORDER BY a_kod", "@ID", StokId)
            ' Sub-lines are the rows whose a_refsira points at this line's a_sira; a_sbrmmik is
            ' their quantity in the line's unit.
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stok_id, a_sbrmmik FROM " & Tablo() & " WHERE a_tur = @TUR AND a_id = @ID AND a_refsira = @SIRA", "@TUR", E_Tur, "@ID", E_Id, "@SIRA", E_Sira)
            ALTLAR_VAR = DT.Rows.Count > 0
            For I As Integer = 0 To DT.Rows.Count - 1
                ' Two sub-lines for the same variant add up; a sub-line whose stock is no longer a
                ' variant of the card matches no row and is dropped.
                Miktar_Yaz(CLng(NULN(DT, I, "a_stok_id")), NULD(DT, I, "a_sbrmmik"))
            Next
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            ' An empty table keeps the binding and Toplam working after a failure, and the save
            ' loop then writes nothing.
            LISTE = New DataTable
        End Try
        DGV1.DataSource = LISTE
        Toplam_Yaz()
    End Sub

    Private Sub Miktar_Yaz(ByVal StokId As Long, ByVal Miktar As Double)
        For Each R As DataRow In LISTE.Rows
            ' Val of the text treats an empty or null cell as 0, so adding 3 to a cell holding 2
            ' gives 5 and adding 3 to a blank cell gives 3.
            If CLng(R("sid")) = StokId Then R("miktar") = CDbl(Val(R("miktar").ToString)) + Miktar
        Next
    End Sub

    Private Function Toplam() As Double
        Dim T As Double = 0
        ' LISTE is Nothing only before Hazirlan has run.
        If LISTE Is Nothing Then Return 0
        For I As Integer = 0 To LISTE.Rows.Count - 1
            T += NULD(LISTE, I, "miktar")
        Next
        Return T
    End Function

    Private Sub Toplam_Yaz()
        Label3.Text = Format(Toplam(), "##,##0.###")
    End Sub

    Private Sub STOK_RBK_GC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DT As DataTable
        ' A line without sub-lines starts from the assortment it carries.
        If Not ALTLAR_VAR AndAlso E_Asorti_Id <> 0 AndAlso LISTE IsNot Nothing Then
            Try
                DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stok_id, a_miktar FROM " & KUL.tfrm & "stok_asortidet WHERE a_mas_id = @ID", "@ID", E_Asorti_Id)
                For I As Integer = 0 To DT.Rows.Count - 1
                    Miktar_Yaz(CLng(NULN(DT, I, "a_stok_id")), NULD(DT, I, "a_miktar") * If(E_Asorti_Miktar = 0, 1, E_Asorti_Miktar))
                Next
            Catch ex As Exception
                MKUTU(ex.Message, "T", "Hata")
            End Try
            Toplam_Yaz()
        End If
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub DGV1_XGrid_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles DGV1.XGrid_CellValueChanged
        Toplam_Yaz()
    End Sub

    ''' <summary>Writes the sub-lines again from the list, copying the line's unit, price and VAT.</summary>
    Private Sub XKAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XKAYIT.Click
        ' A transfer rewrites both the out record (49) and the in record (50) of the line; every
        ' other module rewrites only E_Tur.
        Dim Turler As Long() = If(E_MODUL = "DPTRANS", New Long() {49, 50}, New Long() {E_Tur})
        Dim Ana As DataTable
        Dim Eski As DataTable
        Dim Sira As Long = 0
        Dim Mik As Double = 0
        Dim SQL As String = ""
        ' Closing the editor commits a value still being typed, so Toplam and the loop below read
        ' it.
        DGV1.GridView1.CloseEditor()
        ' Only a negative total is refused; a single negative row passes this check but is skipped
        ' when the rows are written.
        If Toplam() < 0 Then SORU("Uyarı", "Miktar Hatalı Lütfen Düzeltiniz!!!", "T") : Exit Sub
        FARE(Me, 1)
        Try
            For Each Tur As Long In Turler
                Ana = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & Tablo() & " WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA", "@TUR", Tur, "@ID", E_Id, "@SIRA", E_Sira)
                ' If the parent line is missing for one record type, nothing is deleted or written
                ' for that type.
                If Ana.Rows.Count = 0 Then Continue For
                ' A transfer moves the depot quantities line by line: the old sub-lines go back first.
                If E_MODUL = "DPTRANS" Then
                    Eski = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stok_id, a_ambar_id, a_mik FROM " & Tablo() & " WHERE a_tur = @TUR AND a_id = @ID AND a_refsira = @SIRA", "@TUR", Tur, "@ID", E_Id, "@SIRA", E_Sira)
                    For I As Integer = 0 To Eski.Rows.Count - 1
                        ' The old sub-lines are passed with "C-"/"G-" before they are deleted,
                        ' mirroring the "C+"/"G+" calls made after each insert, so each depot
                        ' quantity moves only by the change.
                        BG.depo_stok_miktar(NULN(Eski, I, "a_ambar_id"), NULN(Eski, I, "a_stok_id"), NULD(Eski, I, "a_mik"), If(Tur = 49, "C-", "G-"))
                    Next
                End If
                Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & Tablo() & " WHERE a_tur = @TUR AND a_id = @ID AND a_refsira = @SIRA", "@TUR", Tur, "@ID", E_Id, "@SIRA", E_Sira)
                ' New sub-lines are numbered after the highest a_sira in the whole document. An
                ' empty result is caught by If(...,0), and a null is caught by Val of its empty
                ' text; both give 0.
                Sira = CLng(Val(If(Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT MAX(a_sira) FROM " & Tablo() & " WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Tur, "@ID", E_Id), 0).ToString))
                Dim R As DataRow = Ana.Rows(0)
                ' A unit factor of 0 is treated as 1. a_mik holds base units and a_sbrmmik the
                ' entered quantity, so 4 in a unit of 12 stores 48 and 4.
                Dim Carp As Double = If(NULD(Ana, 0, "a_sbrmcrp") = 0, 1, NULD(Ana, 0, "a_sbrmcrp"))
                Dim Ambar As Long = CLng(NULN(Ana, 0, "a_ambar_id"))
                ' The incoming record goes to E_DepoId when it is set; otherwise it keeps the
                ' parent line's depot.
                If E_MODUL = "DPTRANS" AndAlso Tur = 50 AndAlso E_DepoId <> 0 Then Ambar = E_DepoId
                For I As Integer = 0 To LISTE.Rows.Count - 1
                    Mik = NULD(LISTE, I, "miktar")
                    ' Rows at 0 or below are not written, so setting a variant to 0 removes its
                    ' sub-line.
                    If Mik <= 0 Then Continue For
                    Sira += 1
                    SQL = "INSERT INTO " & Tablo() & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_tutar,"
                    SQL &= " a_ack, a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_refsira, a_sube_id"
                    If E_MODUL = "DPTRANS" Then SQL &= ", a_gc"
                    ' Only the sales table carries a_fattur and a_fatid, and they are filled with
                    ' the same type and id.
                    If Tablo() = KUL.tper & "stkcdet" Then SQL &= ", a_fattur, a_fatid"
                    SQL &= ") VALUES (@TUR, @ID, @SIRA, @SIRA, @TARIH, @CARI, @STOK, @AMBAR, @MIK, @FIYAT, @KDV, @KDVTUT, @TUTAR,"
                    SQL &= " @ACK, 0, 0, @BIRIM, @CARP, @SBRMMIK, @SBRMFIY, @REFSIRA, @SUBE"
                    If E_MODUL = "DPTRANS" Then SQL &= ", @GC"
                    If Tablo() = KUL.tper & "stkcdet" Then SQL &= ", @TUR, @ID"
                    SQL &= ")"
                    ' Worked example: 4 × 12.50 = 50.00, and at a VAT of 18 the VAT amount is
                    ' round(50.00 × 18 / 100, 2) = 9.00.
                    Dim Tutar As Double = Math.Round(Mik * NULD(Ana, 0, "a_sbrmfiy"), 2)
                    ' @GC is always passed but only appears in the SQL text for transfers, where
                    ' it is "C" for 49 and "G" for 50.
                    Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@TUR", Tur, "@ID", E_Id, "@SIRA", Sira, "@TARIH", R("a_tarih"),
                        "@CARI", CLng(NULN(Ana, 0, "a_cari_id")), "@STOK", CLng(NULN(LISTE, I, "sid")), "@AMBAR", Ambar,
                        "@MIK", Mik * Carp, "@FIYAT", NULD(Ana, 0, "a_brmfiy"), "@KDV", NULD(Ana, 0, "a_kdv"),
                        "@KDVTUT", Math.Round(Tutar * NULD(Ana, 0, "a_kdv") / 100, 2), "@TUTAR", Tutar,
                        "@ACK", NULA(LISTE, I, "a_adi"), "@BIRIM", NULA(Ana, 0, "a_sbrm"), "@CARP", Carp, "@SBRMMIK", Mik,
                        "@SBRMFIY", NULD(Ana, 0, "a_sbrmfiy"), "@REFSIRA", E_Sira, "@SUBE", R("a_sube_id"), "@GC", If(Tur = 49, "C", "G"))
                    If E_MODUL = "DPTRANS" Then BG.depo_stok_miktar(Ambar, NULN(LISTE, I, "sid"), Mik * Carp, If(Tur = 49, "C+", "G+"))
                Next
            Next
        Catch ex As Exception
            ' Statements that ran before the exception are not undone here; Tag stays "0" and the
            ' form stays open.
            FARE(Me, 0)
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        FARE(Me, 0)
        T_MIK = Toplam()
        Me.Tag = "1"
        ' Hiding keeps the form alive so the caller can read Tag and T_MIK.
        Me.Visible = False
    End Sub

    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        ' Cancelling leaves T_MIK as it was.
        Me.Tag = "0"
        Me.Visible = False
    End Sub
End Class
