' Resets the cheque/note card form for a new entry by clearing or defaulting every input,
' re-enabling the amount, currency and date fields, and marking the card as new through KKON so
' that B_KAYDET_Click inserts instead of updating.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class CEKSENKART
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Yeni çek / senet kartı: alanlar boşalır (tarihler bugün, kur 1), kayıt düğmesi görünür; tutar ve döviz
    ''' alanları açılır, satır listesi boşalır (Duzelt_Incele'nin yeni kayıt karşılığı).
    ''' </summary>
    Public Sub Yeni_Kayit()
        KKON.Text = X_YENI_KAYIT
        ' B_KAYDET_Click reads this Tag with Val, and an ID of 0 sends it down the insert path
        ' even if the label text were changed.
        KKON.Tag = "0"
        KKON.ForeColor = Color.Green
        B_KAYDET.Visible = True
        TB_VTAR.TextBox1.Text = TTAR.TARIH
        TB_TANTAR.TextBox1.Text = TTAR.TARIH
        For Each T As Tmetin In {TM_PNOSU, TM_ODEYER, TM_SERINO, TM_BORCLU, TM_KEFIL1, TM_KEFIL2, TM_BANKA, TM_SUBESI, TM_HESABI, TM_VNO, TM_VDA, TM_IBAN}
            T.Metin.Text = ""
        Next
        TN_TCNO.Metin.Text = ""
        TN_PULADET.TextBox1.Text = "0"
        ' The bank's id lives in the Tag, so clearing only the text would leave the old bank
        ' attached.
        TB_BANKID.Metin.Text = "" : TB_BANKID.Metin.Tag = 0 : LB_BANKID.Text = ""
        TB_BANKID.Enabled = True : BT_BANKID.Enabled = True : LB_BANKID.Enabled = True
        TN_DOVKUR.TextBox1.Text = "1" : TN_DOVTUT.TextBox1.Text = "0"
        TN_TUTAR.TextBox1.Text = "0" : TN_TUTAR.TextBox1.Tag = 0
        LB_DURUM.Tag = 0 : LB_DURUM.Text = ""
        CB_DOVID.Enabled = True : TN_DOVKUR.Enabled = True : TN_DOVTUT.Enabled = True : TN_TUTAR.Enabled = True
        TB_VTAR.Enabled = True : TB_TANTAR.Enabled = True
        GIZLE_GOSTER()
        ' The -1 argument asks DETAY_YUKLE for the empty line list of a card that does not exist
        ' yet.
        DETAY_YUKLE(-1)
    End Sub

End Class
