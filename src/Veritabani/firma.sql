-- GALBEREX database: the tables of one firm. T-SQL for SQL Server. The firm's table prefix is left
-- open as the token tbl_FFF_ (FFF: the firm's three-digit code, e.g. tbl_FFF_stok is tbl_001_stok for
-- firm 001, as FIRMA_DEG builds KUL.tfrm). Replace the token before running, e.g. tbl_FFF_ -> tbl_001_.
-- Written from the columns that the program's queries read and write. Seed: depot 1 and cash box 1,
-- the ones the seeded user of genel.sql works with (tbl_userfrm a_depoid, a_kasaid).

CREATE TABLE [dbo].[tbl_FFF_adres_etiket] (
    [a_id] [int] NULL,
    [a_fadres1] [nvarchar](max) NULL,
    [a_fadres2] [nvarchar](max) NULL,
    [a_fadres3] [nvarchar](max) NULL,
    [a_fax] [nvarchar](255) NULL,
    [a_fsehir] [nvarchar](255) NULL,
    [a_mik] [float] NULL,
    [a_telefon] [nvarchar](255) NULL,
    [a_uid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_adres_etikets] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_uid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_alternatifstok] (
    [a_stokal] [float] NULL,
    [a_stokid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_ambar] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_adres1] [nvarchar](max) NULL,
    [a_adres2] [nvarchar](max) NULL,
    [a_adres3] [nvarchar](max) NULL,
    [a_cari_id] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_subeid] [int] NULL,
    [a_telefon] [nvarchar](255) NULL,
    [a_tip] [nvarchar](255) NULL,
    [a_vda] [nvarchar](255) NULL,
    [a_vno] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_avukat] (
    [a_id] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_babsbey] (
    [a_tur] [nvarchar](2) NULL,
    [a_ay] [int] NULL,
    [a_xml] [nvarchar](max) NULL,
    [a_yil] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_banka] (
    [a_tur] [nvarchar](255) NULL,
    [a_id] [int] NOT NULL PRIMARY KEY,
    [a_abakiye] [float] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_adres] [nvarchar](max) NULL,
    [a_bakiye] [float] NULL,
    [a_bakiyetur] [nvarchar](255) NULL,
    [a_bbakiye] [float] NULL,
    [a_bnkid] [int] NULL,
    [a_fax] [nvarchar](255) NULL,
    [a_gsm] [nvarchar](255) NULL,
    [a_hesgun] [nvarchar](255) NULL,
    [a_hpid] [int] NULL,
    [a_hpidtahcek] [int] NULL,
    [a_hpidtahsen] [float] NULL,
    [a_hpidtemcek] [int] NULL,
    [a_hpidtemsen] [float] NULL,
    [a_hpidverilencek] [int] NULL,
    [a_iban] [nvarchar](255) NULL,
    [a_ilgili] [nvarchar](255) NULL,
    [a_isldov] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_sadi] [nvarchar](255) NULL,
    [a_skod] [nvarchar](255) NULL,
    [a_sube_id] [int] NULL,
    [a_subid] [int] NULL,
    [a_tel] [nvarchar](255) NULL,
    [a_tekor] [float] NULL,
    [a_takor] [float] NULL,
    [a_serkdv] [float] NULL,
    [a_maxtaksay] [int] NULL,
    [a_dbnkkor] [float] NULL,
    [a_dborc] [float] NULL,
    [a_dalacak] [float] NULL,
    [a_secenek] [int] NULL,
    [a_akpas] [int] NULL,
    [a_hpidmas] [int] NULL,
    [a_hpidhd] [int] NULL,
    [a_cuser] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_bankageriodeme] (
    [a_bankaid] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_gun] [int] NULL,
    [a_kes] [nvarchar](255) NULL,
    [a_oran] [float] NULL,
    [a_puan] [float] NULL,
    [a_taksay] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_bankakart] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_bankasube] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_adres] [nvarchar](max) NULL,
    [a_fax] [nvarchar](255) NULL,
    [a_gsm] [nvarchar](255) NULL,
    [a_ilgili] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_tel] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_bankatakor] (
    [a_bankaid] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_gun] [int] NULL,
    [a_kes] [nvarchar](255) NULL,
    [a_oran] [float] NULL,
    [a_puan] [float] NULL,
    [a_taksay] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_birim] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_depid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_bnk_kredidet] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_aciklama] [nvarchar](max) NULL,
    [a_ba] [nvarchar](255) NULL,
    [a_refid] [int] NULL,
    [a_rid] [int] NULL,
    [a_rtur] [float] NULL,
    [a_tutar] [float] NULL,
    [a_vtarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_bnk_kredimas] (
    [a_id] [int] NULL,
    [a_aciklama] [nvarchar](max) NULL,
    [a_belno] [nvarchar](255) NULL,
    [a_bid] [int] NULL,
    [a_bnkid] [int] NULL,
    [a_bnktur] [nvarchar](255) NULL,
    [a_ekmasraf1] [nvarchar](255) NULL,
    [a_ekmasraf2] [nvarchar](255) NULL,
    [a_ekmasraf3] [nvarchar](255) NULL,
    [a_faizorani] [float] NULL,
    [a_faiztutari] [float] NULL,
    [a_islno] [nvarchar](255) NULL,
    [a_kreditutari] [float] NULL,
    [a_masraf] [nvarchar](255) NULL,
    [a_sigorta] [nvarchar](255) NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL,
    [a_vadeay] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_bnkbordro] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_bloke] [int] NULL,
    [a_bnkid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_bnkbordrodetay] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_carid] [int] NULL,
    [a_xid] [int] NULL,
    [a_xmasterid] [int] NULL,
    [a_xtur] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_bolum] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_bordro] (
    [a_tur] [nvarchar](255) NULL,
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_aciklama] [nvarchar](max) NULL,
    [a_bordrono] [nvarchar](255) NULL,
    [a_bordrotar] [datetime] NULL,
    [a_cariid] [int] NULL,
    [a_toplam] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_bordrodetay] (
    [a_tur] [nvarchar](255) NULL,
    [a_id] [int] NULL,
    [a_banka] [nvarchar](255) NULL,
    [a_bankaid] [int] NULL,
    [a_borclu] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_durum] [nvarchar](255) NULL,
    [a_hesap] [nvarchar](255) NULL,
    [a_iadeid] [int] NULL,
    [a_iadetur] [float] NULL,
    [a_ilsube] [nvarchar](255) NULL,
    [a_kefil] [nvarchar](255) NULL,
    [a_kilit] [float] NULL,
    [a_masterid] [int] NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_odurum] [nvarchar](255) NULL,
    [a_odyeri] [nvarchar](255) NULL,
    [a_portno] [nvarchar](255) NULL,
    [a_puladet] [float] NULL,
    [a_serino] [nvarchar](255) NULL,
    [a_sube] [nvarchar](255) NULL,
    [a_tahid] [int] NULL,
    [a_tahtur] [float] NULL,
    [a_tanzimtar] [datetime] NULL,
    [a_tipi] [nvarchar](255) NULL,
    [a_tutar] [float] NULL,
    [a_vadetar] [datetime] NULL,
    [a_yerid] [int] NULL,
    [a_yertur] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_bordroseyir] (
    [a_tur] [nvarchar](255) NULL,
    [a_masterid] [int] NULL,
    [a_id] [int] NULL,
    [a_durum] [nvarchar](255) NULL,
    [a_tarih] [datetime] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_cuser] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_calisan] (
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_birim] [nvarchar](255) NULL,
    [a_email] [nvarchar](255) NULL,
    [a_gorevi] [nvarchar](255) NULL,
    [a_mus_id] [int] NULL,
    [a_tel1] [nvarchar](255) NULL,
    [a_tel2] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_carbanka] (
    [a_sira] [int] NULL,
    [a_aciklama] [nvarchar](max) NULL,
    [a_bankaadi] [nvarchar](255) NULL,
    [a_hesapadi] [nvarchar](255) NULL,
    [a_hesapno] [nvarchar](255) NULL,
    [a_iban] [nvarchar](255) NULL,
    [a_mus_id] [int] NULL,
    [a_subeadi] [nvarchar](255) NULL,
    [a_subekod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cari] (
    [a_id] [int] NULL,
    [a_aadi] [nvarchar](255) NULL,
    [a_abakiye] [float] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_ack2] [nvarchar](255) NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_adiorder] [nvarchar](255) NULL,
    [a_aile] [nvarchar](255) NULL,
    [a_akpas] [nvarchar](255) NULL,
    [a_ana] [nvarchar](255) NULL,
    [a_aon] [float] NULL,
    [a_aonk] [float] NULL,
    [a_ayvadeor] [float] NULL,
    [a_baba] [nvarchar](255) NULL,
    [a_bakiye] [float] NULL,
    [a_bakiyetur] [nvarchar](255) NULL,
    [a_barkod] [nvarchar](255) NULL,
    [a_bbakiye] [float] NULL,
    [a_bloke] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_cilt] [nvarchar](255) NULL,
    [a_crisk] [float] NULL,
    [a_crisklim] [float] NULL,
    [a_csifre] [nvarchar](255) NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_cuzdan] [nvarchar](255) NULL,
    [a_dalacak] [float] NULL,
    [a_dalacakvadetar] [datetime] NULL,
    [a_dborc] [float] NULL,
    [a_dborcvadetar] [datetime] NULL,
    [a_dini] [nvarchar](255) NULL,
    [a_dogtar] [datetime] NULL,
    [a_dogyer] [nvarchar](255) NULL,
    [a_fadres1] [nvarchar](max) NULL,
    [a_fadres2] [nvarchar](max) NULL,
    [a_fadres3] [nvarchar](max) NULL,
    [a_femail] [nvarchar](255) NULL,
    [a_ffax] [nvarchar](255) NULL,
    [a_fgsm] [nvarchar](255) NULL,
    [a_fgsm2] [nvarchar](255) NULL,
    [a_fistel1] [nvarchar](255) NULL,
    [a_fistel2] [nvarchar](255) NULL,
    [a_fpkod] [nvarchar](255) NULL,
    [a_fsehir] [nvarchar](255) NULL,
    [a_ftel] [nvarchar](255) NULL,
    [a_fulke] [float] NULL,
    [a_fweb] [nvarchar](255) NULL,
    [a_grup1] [nvarchar](255) NULL,
    [a_grup2] [nvarchar](255) NULL,
    [a_grup3] [nvarchar](255) NULL,
    [a_hgrp] [nvarchar](255) NULL,
    [a_hpid] [int] NULL,
    [a_hpidsat] [float] NULL,
    [a_hpidsatuv] [nvarchar](255) NULL,
    [a_hpiduv] [nvarchar](255) NULL,
    [a_htur] [nvarchar](255) NULL,
    [a_ilce] [nvarchar](255) NULL,
    [a_ilgili] [nvarchar](255) NULL,
    [a_ili] [nvarchar](255) NULL,
    [a_iskmeb] [float] NULL,
    [a_iskoran] [float] NULL,
    [a_issicaltar] [datetime] NULL,
    [a_issicno] [nvarchar](255) NULL,
    [a_kangr] [nvarchar](255) NULL,
    [a_kayitno] [nvarchar](255) NULL,
    [a_kef1_adi] [nvarchar](255) NULL,
    [a_kef1_adr1] [nvarchar](255) NULL,
    [a_kef1_adr2] [nvarchar](255) NULL,
    [a_kef1_adr3] [nvarchar](255) NULL,
    [a_kef1_ana] [nvarchar](255) NULL,
    [a_kef1_baba] [nvarchar](255) NULL,
    [a_kef1_dtar] [datetime] NULL,
    [a_kef1_dyer] [nvarchar](255) NULL,
    [a_kef1_gsm] [nvarchar](255) NULL,
    [a_kef1_tck] [nvarchar](255) NULL,
    [a_kef1_tlf] [nvarchar](255) NULL,
    [a_kef2_adi] [nvarchar](255) NULL,
    [a_kef2_adr1] [nvarchar](255) NULL,
    [a_kef2_adr2] [nvarchar](255) NULL,
    [a_kef2_adr3] [nvarchar](255) NULL,
    [a_kef2_ana] [nvarchar](255) NULL,
    [a_kef2_baba] [nvarchar](255) NULL,
    [a_kef2_dtar] [datetime] NULL,
    [a_kef2_dyer] [nvarchar](255) NULL,
    [a_kef2_gsm] [nvarchar](255) NULL,
    [a_kef2_tck] [nvarchar](255) NULL,
    [a_kef2_tlf] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_kutuk] [nvarchar](255) NULL,
    [a_mahalle] [nvarchar](255) NULL,
    [a_mahid] [int] NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_ogrup1] [nvarchar](255) NULL,
    [a_ogrup2] [nvarchar](255) NULL,
    [a_ogrup3] [nvarchar](255) NULL,
    [a_ogrup4] [nvarchar](255) NULL,
    [a_oncekisoy] [nvarchar](255) NULL,
    [a_perid] [int] NULL,
    [a_puan] [float] NULL,
    [a_puancarp] [float] NULL,
    [a_ref_cari_id] [int] NULL,
    [a_resim] [nvarchar](max) NULL,
    [a_risk] [float] NULL,
    [a_risklim] [float] NULL,
    [a_sadres1] [nvarchar](max) NULL,
    [a_sadres2] [nvarchar](max) NULL,
    [a_sadres3] [nvarchar](max) NULL,
    [a_semail] [nvarchar](255) NULL,
    [a_serino] [nvarchar](255) NULL,
    [a_seviye] [int] NULL,
    [a_sevnot] [nvarchar](max) NULL,
    [a_sfax] [nvarchar](255) NULL,
    [a_sgsm] [nvarchar](255) NULL,
    [a_son] [float] NULL,
    [a_sonk] [float] NULL,
    [a_spkod] [nvarchar](255) NULL,
    [a_srisk] [float] NULL,
    [a_srisklim] [float] NULL,
    [a_ssehir] [nvarchar](255) NULL,
    [a_stel] [nvarchar](255) NULL,
    [a_subeid] [int] NULL,
    [a_sulke] [nvarchar](255) NULL,
    [a_sweb] [nvarchar](255) NULL,
    [a_tckimlik] [nvarchar](255) NULL,
    [a_toprisklim] [float] NULL,
    [a_unvan1] [nvarchar](255) NULL,
    [a_unvan2] [nvarchar](255) NULL,
    [a_uyruk] [nvarchar](255) NULL,
    [a_vd] [nvarchar](255) NULL,
    [a_versebeb] [nvarchar](255) NULL,
    [a_vertar] [datetime] NULL,
    [a_veryer] [nvarchar](255) NULL,
    [a_vguna] [float] NULL,
    [a_vguns] [float] NULL,
    [a_vn] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cari_adres] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_adres1] [nvarchar](max) NULL,
    [a_adres2] [nvarchar](max) NULL,
    [a_adres3] [nvarchar](max) NULL,
    [a_email] [nvarchar](255) NULL,
    [a_fax] [nvarchar](255) NULL,
    [a_gsm] [nvarchar](255) NULL,
    [a_pkod] [nvarchar](255) NULL,
    [a_sehir] [nvarchar](255) NULL,
    [a_tel] [nvarchar](255) NULL,
    [a_ulke] [float] NULL,
    [a_vdaire] [nvarchar](255) NULL,
    [a_vnosu] [nvarchar](255) NULL,
    [a_web] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cari_borc_taksit] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_ack] [nvarchar](max) NULL,
    [a_afisid] [int] NULL,
    [a_afistur] [float] NULL,
    [a_bfisid] [int] NULL,
    [a_bfistur] [float] NULL,
    [a_cari_id] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_cuser] [int] NULL,
    [a_key] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_muser] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cari_g0] (
    [a_sira] [int] NULL,
    [a_cid] [int] NULL,
    [a_g1] [float] NULL,
    [a_g2] [float] NULL,
    [a_g3] [float] NULL,
    [a_g4] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cari_g1] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_bid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cari_g2] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_bid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cari_g3] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_bid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cari_g4] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_bid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cari_telgor] (
    [a_id] [int] NULL,
    [a_cari_id] [int] NULL,
    [a_kul_id] [int] NULL,
    [a_not] [nvarchar](max) NULL,
    [a_tarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_carigc] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_cari_id] [int] NULL,
    [a_gc] [nvarchar](1) NULL,
    [a_tarih] [datetime] NULL,
    [a_cuser] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_carihg] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cariht] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_caritaksit] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_cari_id] [int] NULL,
    [a_taksay] [float] NULL,
    [a_taktut] [float] NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_crm1] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_miktar] [float] NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cvirmandet] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_aciklama] [nvarchar](max) NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_alacak] [float] NULL,
    [a_borc] [float] NULL,
    [a_key] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_masid] [int] NULL,
    [a_masmer] [float] NULL,
    [a_masyer] [float] NULL,
    [a_ref_id] [int] NULL,
    [a_ref_tur] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_vtarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cvirmanmas] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL,
    [a_alacak] [float] NULL,
    [a_borc] [float] NULL,
    [a_cdate] [datetime] NULL,
    [a_cuser] [int] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_dtuta] [float] NULL,
    [a_key] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_muhid] [int] NULL,
    [a_muhtur] [float] NULL,
    [a_muser] [int] NULL,
    [a_onay] [float] NULL,
    [a_tarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_dep_per] (
    [a_depid] [int] NULL,
    [a_perid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_departman] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_subeid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_dokuman] (
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_dokuman] [nvarchar](max) NULL,
    [a_gid] [int] NULL,
    [a_i_dosya] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_no] [nvarchar](255) NULL,
    [a_rid] [int] NULL,
    [a_rtur] [nvarchar](255) NULL,
    [a_s_dosya] [nvarchar](255) NULL,
    [a_tarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_dokuman_grup] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_dtransdet] (
    [a_stokid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_efaturalar] (
    [a_bno] [nvarchar](255) NULL,
    [a_durum] [int] NULL,
    [a_fattip] [nvarchar](255) NULL,
    [a_tarih] [datetime] NULL,
    [a_tsetid] [int] NULL,
    [a_tsettur] [float] NULL,
    [a_uid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_emnt_stkhdet] (
    [a_stokid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_emnt_stkhmas] (
    [a_cariid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_evrak_kesin] (
    [a_id] [int] NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_cuser] [int] NULL,
    [a_onay] [float] NULL,
    [a_tarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_eyaz_gircik] (
    [a_sira] [int] NULL,
    [a_ip] [nvarchar](255) NULL,
    [a_saat] [datetime] NULL,
    [a_tarih] [datetime] NULL,
    [a_user] [nvarchar](50) NULL,
    [a_xay] [int] NULL,
    [a_xdakika] [float] NULL,
    [a_xgun] [int] NULL,
    [a_xsaat] [float] NULL,
    [a_xsaniye] [nvarchar](255) NULL,
    [a_xyil] [int] NULL,
    [a_yon] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_faturatur] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_fisdiz] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_alan] [nvarchar](255) NULL,
    [a_bolum] [nvarchar](255) NULL,
    [a_eboy] [float] NULL,
    [a_efont] [nvarchar](255) NULL,
    [a_egen] [float] NULL,
    [a_kurus] [float] NULL,
    [a_satir] [nvarchar](255) NULL,
    [a_sifir] [nvarchar](255) NULL,
    [a_ssonu] [nvarchar](255) NULL,
    [a_sutun] [nvarchar](255) NULL,
    [a_tip] [int] NULL,
    [a_uzunluk] [nvarchar](255) NULL,
    [a_yasla] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_fisdizdet] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_alan] [nvarchar](255) NULL,
    [a_bolum] [nvarchar](255) NULL,
    [a_eboy] [float] NULL,
    [a_efont] [float] NULL,
    [a_egen] [float] NULL,
    [a_kid] [int] NULL,
    [a_kurus] [float] NULL,
    [a_satir] [float] NULL,
    [a_sifir] [nvarchar](255) NULL,
    [a_ssonu] [float] NULL,
    [a_sutun] [float] NULL,
    [a_tip] [nvarchar](255) NULL,
    [a_uzunluk] [float] NULL,
    [a_yasla] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_fisdizmas] (
    [a_tur] [int] NULL,
    [a_aciklama] [nvarchar](max) NULL,
    [a_kid] [int] NULL,
    [a_ondeger] [nvarchar](255) NULL,
    [a_sql] [nvarchar](max) NULL,
    [a_yazdosya] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_fiyatrota] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_statu] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_flistem] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_ak] [nvarchar](255) NULL,
    [a_aktif] [nvarchar](255) NULL,
    [a_btarih] [datetime] NULL,
    [a_c_id] [int] NULL,
    [a_durum] [nvarchar](255) NULL,
    [a_hgrp] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_not] [nvarchar](max) NULL,
    [a_starih] [datetime] NULL,
    [a_subeid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_g_hesap] (
    [a_adi] [nvarchar](255) NULL,
    [a_alacak] [float] NULL,
    [a_ay] [int] NULL,
    [a_bakiye] [float] NULL,
    [a_bakiyetur] [nvarchar](255) NULL,
    [a_borc] [float] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_user] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_g_mizan] (
    [a_tur] [nvarchar](255) NULL,
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_alacak] [float] NULL,
    [a_balacak] [float] NULL,
    [a_bborc] [float] NULL,
    [a_borc] [float] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_seviye] [int] NULL,
    [a_user] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_g_stok] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_user] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_gider_kesprm] (
    [a_id] [int] NULL,
    [a_ad1] [nvarchar](255) NULL,
    [a_ad2] [nvarchar](255) NULL,
    [a_or1] [nvarchar](255) NULL,
    [a_or2] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_gorev] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_harekettur] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_hk_ad1] (
    [a_tur] [int] NULL,
    [a_sira] [int] NULL,
    [a_deger] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_hk_ad2] (
    [a_tur] [int] NULL,
    [a_sira] [int] NULL,
    [a_deger] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_hk_ad3] (
    [a_tur] [int] NULL,
    [a_sira] [int] NULL,
    [a_deger] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_hk_ad4] (
    [a_tur] [int] NULL,
    [a_sira] [int] NULL,
    [a_deger] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_hk_ad5] (
    [a_tur] [int] NULL,
    [a_sira] [int] NULL,
    [a_deger] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_hk_ad6] (
    [a_tur] [int] NULL,
    [a_sira] [int] NULL,
    [a_cid] [int] NULL,
    [a_deger] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_hk_adlar] (
    [a_tur] [int] NULL,
    [a_ad1] [nvarchar](255) NULL,
    [a_ad2] [nvarchar](255) NULL,
    [a_ad3] [nvarchar](255) NULL,
    [a_ad4] [nvarchar](255) NULL,
    [a_ad5] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_hk_veri] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_cid] [int] NULL,
    [a_hk1_sira] [int] NULL,
    [a_hk2_sira] [int] NULL,
    [a_hk3_sira] [int] NULL,
    [a_hk4_sira] [int] NULL,
    [a_hk5_sira] [int] NULL,
    [a_hk6_sira] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_icra] (
    [a_avukat] [nvarchar](255) NULL,
    [a_cari] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_iddep] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_istisna] [float] NULL,
    [a_kdv] [float] NULL,
    [a_kdvdh] [float] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_miktakip] [float] NULL,
    [a_sinif] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_idsinif] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_bloke] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_ik_bordro] (
    [a_id] [int] NULL,
    [a_ay] [int] NULL,
    [a_kesin] [int] NULL,
    [a_net] [float] NULL,
    [a_perid] [int] NULL,
    [a_yil] [int] NULL,
    [mf_id] [int] NULL,
    [mf_tur] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_ik_personel] (
    [a_id] [int] NULL,
    [a_tsetperid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_ik_personeleksikfazla] (
    [a_tur] [int] NULL,
    [a_ay] [int] NULL,
    [a_islemtur] [nvarchar](255) NULL,
    [a_personel_id] [int] NULL,
    [a_saat] [datetime] NULL,
    [a_yil] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_kasa] (
    [a_id] [int] NULL,
    [a_abakiye] [float] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_bakiye] [float] NULL,
    [a_bakiyetur] [nvarchar](255) NULL,
    [a_bbakiye] [float] NULL,
    [a_bloke] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_dalacak] [float] NULL,
    [a_dborc] [float] NULL,
    [a_hpid] [int] NULL,
    [a_isldov] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_sube_id] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_kartoteks] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_kaylog] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_belge] [nvarchar](255) NULL,
    [a_islem] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_notlar] [nvarchar](max) NULL,
    [a_sistem] [nvarchar](255) NULL,
    [a_ssaat] [nvarchar](255) NULL,
    [a_starih] [datetime] NULL,
    [a_userid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_kdvbeyan] (
    [a_tur] [nvarchar](255) NULL,
    [a_a1] [nvarchar](255) NULL,
    [a_a10] [float] NULL,
    [a_a10ko] [float] NULL,
    [a_a11] [float] NULL,
    [a_a12] [float] NULL,
    [a_a12ko] [float] NULL,
    [a_a13] [float] NULL,
    [a_a14] [float] NULL,
    [a_a14ko] [float] NULL,
    [a_a14to] [float] NULL,
    [a_a15] [float] NULL,
    [a_a16] [float] NULL,
    [a_a16ko] [float] NULL,
    [a_a16to] [float] NULL,
    [a_a17] [float] NULL,
    [a_a18] [float] NULL,
    [a_a18ko] [float] NULL,
    [a_a18to] [float] NULL,
    [a_a19] [float] NULL,
    [a_a2] [nvarchar](255) NULL,
    [a_a20] [float] NULL,
    [a_a20ko] [float] NULL,
    [a_a20to] [float] NULL,
    [a_a21] [float] NULL,
    [a_a22] [float] NULL,
    [a_a23] [float] NULL,
    [a_a24] [float] NULL,
    [a_a25] [float] NULL,
    [a_a26] [float] NULL,
    [a_a27] [float] NULL,
    [a_a28] [float] NULL,
    [a_a29] [float] NULL,
    [a_a3] [nvarchar](255) NULL,
    [a_a30] [float] NULL,
    [a_a31] [float] NULL,
    [a_a32] [float] NULL,
    [a_a33] [float] NULL,
    [a_a34] [float] NULL,
    [a_a35] [float] NULL,
    [a_a36] [float] NULL,
    [a_a37] [float] NULL,
    [a_a38] [float] NULL,
    [a_a39] [float] NULL,
    [a_a4] [nvarchar](255) NULL,
    [a_a40] [float] NULL,
    [a_a41] [float] NULL,
    [a_a42] [float] NULL,
    [a_a43] [float] NULL,
    [a_a44] [float] NULL,
    [a_a45] [float] NULL,
    [a_a46] [float] NULL,
    [a_a46kdvkno] [nvarchar](255) NULL,
    [a_a46kno] [nvarchar](255) NULL,
    [a_a47] [float] NULL,
    [a_a48] [float] NULL,
    [a_a48kdvkno] [nvarchar](255) NULL,
    [a_a48kno] [nvarchar](255) NULL,
    [a_a49] [float] NULL,
    [a_a5] [nvarchar](255) NULL,
    [a_a50] [float] NULL,
    [a_a50kdvkno] [nvarchar](255) NULL,
    [a_a50kno] [nvarchar](255) NULL,
    [a_a51] [float] NULL,
    [a_a52] [float] NULL,
    [a_a52kdvkno] [nvarchar](255) NULL,
    [a_a52kno] [nvarchar](255) NULL,
    [a_a53] [float] NULL,
    [a_a54] [float] NULL,
    [a_a54kdvkno] [nvarchar](255) NULL,
    [a_a54kno] [nvarchar](255) NULL,
    [a_a55] [float] NULL,
    [a_a56] [float] NULL,
    [a_a57] [float] NULL,
    [a_a58] [float] NULL,
    [a_a58kdvkno] [nvarchar](255) NULL,
    [a_a58kno] [nvarchar](255) NULL,
    [a_a59] [float] NULL,
    [a_a6] [float] NULL,
    [a_a60] [float] NULL,
    [a_a60kdvkno] [nvarchar](255) NULL,
    [a_a60kno] [nvarchar](255) NULL,
    [a_a61] [float] NULL,
    [a_a62] [float] NULL,
    [a_a62kdvkno] [nvarchar](255) NULL,
    [a_a62kno] [nvarchar](255) NULL,
    [a_a63] [float] NULL,
    [a_a64] [float] NULL,
    [a_a64kdvkno] [nvarchar](255) NULL,
    [a_a64kno] [nvarchar](255) NULL,
    [a_a65] [float] NULL,
    [a_a66] [float] NULL,
    [a_a66kdvkno] [nvarchar](255) NULL,
    [a_a66kno] [nvarchar](255) NULL,
    [a_a67] [float] NULL,
    [a_a68] [float] NULL,
    [a_a69] [float] NULL,
    [a_a6ko] [float] NULL,
    [a_a7] [float] NULL,
    [a_a70] [float] NULL,
    [a_a70kdvkno] [nvarchar](255) NULL,
    [a_a70kno] [nvarchar](255) NULL,
    [a_a71] [float] NULL,
    [a_a72] [float] NULL,
    [a_a72kdvkno] [nvarchar](255) NULL,
    [a_a72kno] [nvarchar](255) NULL,
    [a_a73] [float] NULL,
    [a_a74] [float] NULL,
    [a_a74kdvkno] [nvarchar](255) NULL,
    [a_a74kno] [nvarchar](255) NULL,
    [a_a75] [float] NULL,
    [a_a76] [float] NULL,
    [a_a76kdvkno] [nvarchar](255) NULL,
    [a_a76kno] [nvarchar](255) NULL,
    [a_a77] [float] NULL,
    [a_a78] [float] NULL,
    [a_a78kdvkno] [nvarchar](255) NULL,
    [a_a78kno] [nvarchar](255) NULL,
    [a_a79] [float] NULL,
    [a_a8] [float] NULL,
    [a_a80] [float] NULL,
    [a_a81] [float] NULL,
    [a_a82] [float] NULL,
    [a_a83] [float] NULL,
    [a_a84] [float] NULL,
    [a_a84b] [float] NULL,
    [a_a84ko] [float] NULL,
    [a_a85] [float] NULL,
    [a_a86] [float] NULL,
    [a_a86b] [float] NULL,
    [a_a86ko] [float] NULL,
    [a_a87] [float] NULL,
    [a_a88] [float] NULL,
    [a_a88b] [float] NULL,
    [a_a88ko] [float] NULL,
    [a_a89] [float] NULL,
    [a_a8ko] [float] NULL,
    [a_a9] [float] NULL,
    [a_a90] [float] NULL,
    [a_a91] [float] NULL,
    [a_beyanyok] [nvarchar](255) NULL,
    [a_donem] [float] NULL,
    [a_ililca] [nvarchar](255) NULL,
    [a_verda] [nvarchar](255) NULL,
    [a_yil] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_kilit] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_form] [nvarchar](255) NULL,
    [a_saat] [datetime] NULL,
    [a_tarih] [datetime] NULL,
    [a_user] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_kimlik] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_aile] [nvarchar](255) NULL,
    [a_ana] [nvarchar](255) NULL,
    [a_baba] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_cilt] [nvarchar](255) NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_cuzdan] [nvarchar](255) NULL,
    [a_dini] [nvarchar](255) NULL,
    [a_dogtar] [datetime] NULL,
    [a_dogyer] [nvarchar](255) NULL,
    [a_ilce] [nvarchar](255) NULL,
    [a_ili] [nvarchar](255) NULL,
    [a_kangr] [nvarchar](255) NULL,
    [a_kayitno] [nvarchar](255) NULL,
    [a_kutuk] [nvarchar](255) NULL,
    [a_mahalle] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_oncekisoy] [nvarchar](255) NULL,
    [a_serino] [nvarchar](255) NULL,
    [a_tckimlik] [nvarchar](255) NULL,
    [a_uyruk] [nvarchar](255) NULL,
    [a_versebeb] [nvarchar](255) NULL,
    [a_vertar] [datetime] NULL,
    [a_veryer] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_maliformul] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_islid] [nvarchar](255) NULL,
    [a_isltur] [nvarchar](255) NULL,
    [a_mid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_maliformulbil] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_islid] [nvarchar](255) NULL,
    [a_isltur] [nvarchar](255) NULL,
    [a_mid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_malitablo] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_bastar] [datetime] NULL,
    [a_bittar] [datetime] NULL,
    [a_caridon] [float] NULL,
    [a_formul] [nvarchar](max) NULL,
    [a_hesap] [float] NULL,
    [a_hesid] [int] NULL,
    [a_hestip] [nvarchar](255) NULL,
    [a_hestur] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mid] [int] NULL,
    [a_ondon] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_malitablobil] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_bastar] [datetime] NULL,
    [a_bittar] [datetime] NULL,
    [a_caridon] [float] NULL,
    [a_formul] [nvarchar](max) NULL,
    [a_hesap] [float] NULL,
    [a_hesid] [nvarchar](255) NULL,
    [a_hestip] [nvarchar](255) NULL,
    [a_hestur] [nvarchar](255) NULL,
    [a_isltur] [float] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mid] [int] NULL,
    [a_ondon] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_malitablomas] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_btarih] [datetime] NULL,
    [a_starih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_malitablomasbil] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_btarih] [datetime] NULL,
    [a_starih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_marka] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_masmer] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_masyer] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_merid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_maxid] (
    [a_tur] [nvarchar](255) NULL,
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_max] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_men_adisyon] (
    [a_cid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_men_adskapat] (
    [a_cid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_men_caritahsil] (
    [a_cid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_mesajsablon] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mesaj] [nvarchar](max) NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_tip] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_mesajtip] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_meslek] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_model] (
    [a_adi] [nvarchar](255) NULL,
    [a_marka] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_muhentsabl] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_cuser] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_muser] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_muhfisgrup01] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_muhfisgrup02] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_muhfisgrup03] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_muhfisgrup04] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_muhgrup] (
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_muhkdv] (
    [a_adi] [nvarchar](255) NULL,
    [a_gecerli] [nvarchar](255) NULL,
    [a_hpkod] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_oran] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_muhpln] (
    [a_tur] [nvarchar](255) NULL,
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_alacak] [float] NULL,
    [a_bakiye] [float] NULL,
    [a_bakiyetur] [nvarchar](255) NULL,
    [a_bloke] [int] NULL,
    [a_borc] [float] NULL,
    [a_calis] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_grupkod] [float] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_seviye] [int] NULL,
    [a_sinifkod] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_muhsinif] (
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_mus_kesprm] (
    [a_id] [int] NULL,
    [a_ad1] [nvarchar](255) NULL,
    [a_ad2] [nvarchar](255) NULL,
    [a_ad3] [nvarchar](255) NULL,
    [a_or1] [nvarchar](255) NULL,
    [a_or2] [nvarchar](255) NULL,
    [a_or3] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_odepln] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_odeplnsat] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_gun] [int] NULL,
    [a_oran] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_odeme_yeri] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_odetur] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_ondeger] (
    [a_chgrp] [nvarchar](255) NULL,
    [a_chtur] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_otl_hizmas] (
    [a_faturaid] [int] NULL,
    [a_faturatur] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_otv] (
    [a_tur] [nvarchar](255) NULL,
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_indirim] [float] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mebla] [float] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_oran] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_ozelgun] (
    [a_sira] [int] NULL,
    [a_aciklama] [nvarchar](max) NULL,
    [a_ay] [int] NULL,
    [a_gun] [int] NULL,
    [a_mus_id] [int] NULL,
    [a_not] [nvarchar](max) NULL,
    [a_tarih] [datetime] NULL,
    [a_tip] [nvarchar](255) NULL,
    [a_uyari] [nvarchar](255) NULL,
    [a_yil] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_ozelguntan] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_perhak] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_aciklama] [nvarchar](max) NULL,
    [a_pid] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_perkonpdks] (
    [a_datasource] [nvarchar](255) NULL,
    [a_initialcatalog] [nvarchar](255) NULL,
    [a_password] [nvarchar](255) NULL,
    [a_userid] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_personel] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_grup] [nvarchar](255) NULL,
    [a_gsm] [nvarchar](255) NULL,
    [a_igtar] [datetime] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_maas] [nvarchar](255) NULL,
    [a_pdks] [nvarchar](50) NULL,
    [a_saathesapyontem] [nvarchar](255) NULL,
    [a_statu] [nvarchar](255) NULL,
    [a_tel] [nvarchar](255) NULL,
    [a_userid] [int] NULL,
    [a_subeid] [int] NULL,
    [a_gorevid] [int] NULL,
    [a_meslekid] [int] NULL,
    [a_bolumid] [int] NULL,
    [a_eposta] [nvarchar](255) NULL,
    [a_adres1] [nvarchar](255) NULL,
    [a_adres2] [nvarchar](255) NULL,
    [a_adres3] [nvarchar](255) NULL,
    [a_cikistar] [datetime] NULL,
    [a_ekucret] [float] NULL,
    [a_saatucret] [float] NULL,
    [a_gunlukmesaisaat] [float] NULL,
    [a_fazlamesaiucret] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_personel_stokgrup] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_grup1_id] [int] NULL,
    [a_grup_id] [int] NULL,
    [a_personel_id] [int] NULL,
    [a_yuzde] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_personelgc_det] (
    [a_tur] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_cuser] [int] NULL,
    [a_hakedis] [nvarchar](255) NULL,
    [a_mas_id] [int] NULL,
    [a_mdate] [datetime] NULL,
    [a_muser] [int] NULL,
    [a_ngc_id] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_personelgc_mas] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_ack] [nvarchar](max) NULL,
    [a_cdate] [datetime] NULL,
    [a_cuser] [int] NULL,
    [a_key] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_muser] [int] NULL,
    [a_tarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_personelgiriscikis] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_ciksaat] [datetime] NULL,
    [a_ellegiris] [nvarchar](255) NULL,
    [a_girsaat] [datetime] NULL,
    [a_pdksid] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_userid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_personelizinleri] (
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_bastar] [datetime] NULL,
    [a_bittar] [datetime] NULL,
    [a_perid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_personelvardiyadet] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_bassaat] [datetime] NULL,
    [a_bitsaat] [datetime] NULL,
    [a_mesaikatsayi] [float] NULL DEFAULT 1,
    [a_tarih] [datetime] NULL,
    [a_tatil] [float] NULL DEFAULT 0,
    [a_vardiyaid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_personelvardiyamas] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL,
    [a_bastar] [datetime] NULL,
    [a_bittar] [datetime] NULL,
    [a_erkencikdk] [float] NULL,
    [a_gecbasdk] [float] NULL,
    [a_grupid] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mesaibasdk] [float] NULL,
    [a_mesaimumkun] [float] NULL,
    [a_personelid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_psablon] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_psis] (
    [a_durum] [int] NULL,
    [a_puan] [float] NULL,
    [a_puanyer] [float] NULL,
    [a_ytl] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_puancari] (
    [a_sira] [int] NULL,
    [a_cid] [int] NULL,
    [a_fatid] [int] NULL,
    [a_fatodtur] [float] NULL,
    [a_fattar] [datetime] NULL,
    [a_fattur] [float] NULL,
    [a_fattutar] [float] NULL,
    [a_hpuan] [float] NULL,
    [a_hytl] [float] NULL,
    [a_kpuan] [float] NULL,
    [a_kytl] [float] NULL,
    [a_tip] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_puantajgrup] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_saat] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_puantajplan] (
    [a_gid] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_vid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_puantajvardiya] (
    [a_id] [int] NULL,
    [a_bassaat] [datetime] NULL,
    [a_bitsaat] [datetime] NULL,
    [a_erbitsaat] [nvarchar](255) NULL,
    [a_gdonum] [nvarchar](255) NULL,
    [a_gecbassaat] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stok] (
    [a_tur] [nvarchar](255) NULL,
    [a_id] [int] NULL,
    [a_1birim] [nvarchar](255) NULL,
    [a_1brmbar] [nvarchar](255) NULL,
    [a_1brmbartip] [nvarchar](255) NULL,
    [a_1brmcar] [float] NULL,
    [a_1brmfiy] [float] NULL,
    [a_1brmkurid] [int] NULL,
    [a_2birim] [nvarchar](255) NULL,
    [a_2brmbar] [nvarchar](255) NULL,
    [a_2brmbartip] [nvarchar](255) NULL,
    [a_2brmcar] [float] NULL,
    [a_2brmfiy] [float] NULL,
    [a_2brmkurid] [int] NULL,
    [a_aadi] [nvarchar](255) NULL,
    [a_acik] [nvarchar](255) NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_afiyat] [float] NULL,
    [a_afkurid] [int] NULL,
    [a_afliste] [float] NULL,
    [a_aisk] [float] NULL,
    [a_akpas] [nvarchar](255) NULL,
    [a_alkdvor] [float] NULL,
    [a_aon] [float] NULL,
    [a_barkod] [nvarchar](255) NULL,
    [a_bartip] [nvarchar](255) NULL,
    [a_baskiyili] [datetime] NULL,
    [a_beden] [nvarchar](255) NULL,
    [a_bedenid] [int] NULL,
    [a_bilgi1] [nvarchar](255) NULL,
    [a_bilgi10] [nvarchar](255) NULL,
    [a_bilgi11] [nvarchar](255) NULL,
    [a_bilgi12] [nvarchar](255) NULL,
    [a_bilgi13] [nvarchar](255) NULL,
    [a_bilgi14] [nvarchar](255) NULL,
    [a_bilgi15] [nvarchar](255) NULL,
    [a_bilgi16] [nvarchar](255) NULL,
    [a_bilgi17] [nvarchar](255) NULL,
    [a_bilgi18] [nvarchar](255) NULL,
    [a_bilgi19] [nvarchar](255) NULL,
    [a_bilgi2] [nvarchar](255) NULL,
    [a_bilgi20] [nvarchar](255) NULL,
    [a_bilgi3] [nvarchar](255) NULL,
    [a_bilgi4] [nvarchar](255) NULL,
    [a_bilgi5] [nvarchar](255) NULL,
    [a_bilgi6] [nvarchar](255) NULL,
    [a_bilgi7] [nvarchar](255) NULL,
    [a_bilgi8] [nvarchar](255) NULL,
    [a_bilgi9] [nvarchar](255) NULL,
    [a_birim] [nvarchar](255) NULL,
    [a_bloke] [int] NULL,
    [a_boyid] [int] NULL,
    [a_bresim] [nvarchar](max) NULL,
    [a_cdate] [datetime] NULL,
    [a_cikan] [float] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_dipdov] [float] NULL,
    [a_dipfiyat] [float] NULL,
    [a_eadi] [nvarchar](255) NULL,
    [a_ekod] [nvarchar](255) NULL,
    [a_fcarp] [float] NULL,
    [a_flkul] [nvarchar](255) NULL,
    [a_giren] [float] NULL,
    [a_grup1] [nvarchar](255) NULL,
    [a_grup2] [nvarchar](255) NULL,
    [a_grup3] [nvarchar](255) NULL,
    [a_grup4] [nvarchar](255) NULL,
    [a_grup5] [nvarchar](255) NULL,
    [a_grup6] [nvarchar](255) NULL,
    [a_grup7] [nvarchar](255) NULL,
    [a_int_pfiyat] [float] NULL,
    [a_int_sfiyat] [float] NULL,
    [a_intpfisk] [float] NULL,
    [a_intpfiyat] [float] NULL,
    [a_intvfisk] [float] NULL,
    [a_intvfiyat] [float] NULL,
    [a_intyay] [float] NULL,
    [a_kagit_kalite] [nvarchar](255) NULL,
    [a_kalan] [float] NULL,
    [a_kavala] [nvarchar](255) NULL,
    [a_kavalaid] [int] NULL,
    [a_kdvdh] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_kresim] [nvarchar](max) NULL,
    [a_kulbeden] [float] NULL,
    [a_kulkavala] [float] NULL,
    [a_kulrenk] [float] NULL,
    [a_maagort] [nvarchar](255) NULL,
    [a_maagorttar] [datetime] NULL,
    [a_mafiyatfarki] [nvarchar](255) NULL,
    [a_mailkgilkc] [nvarchar](255) NULL,
    [a_mailkgilkctar] [datetime] NULL,
    [a_malim] [nvarchar](255) NULL,
    [a_malim_iade] [nvarchar](255) NULL,
    [a_malim_indirim] [nvarchar](255) NULL,
    [a_marka] [nvarchar](255) NULL,
    [a_masongilkc] [nvarchar](255) NULL,
    [a_masongilkctar] [datetime] NULL,
    [a_mauretim] [float] NULL,
    [a_mauretimtar] [datetime] NULL,
    [a_mayuragort] [nvarchar](255) NULL,
    [a_mayuragorttar] [datetime] NULL,
    [a_mdate] [datetime] NULL,
    [a_mdiger_cikis] [nvarchar](255) NULL,
    [a_mdiger_giris] [nvarchar](255) NULL,
    [a_mfire] [nvarchar](255) NULL,
    [a_model] [nvarchar](255) NULL,
    [a_msarf] [nvarchar](255) NULL,
    [a_msatis] [nvarchar](255) NULL,
    [a_msatis_iade] [nvarchar](255) NULL,
    [a_msatis_indirim] [nvarchar](255) NULL,
    [a_msfiyatfarki] [nvarchar](255) NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muretim_giris] [nvarchar](255) NULL,
    [a_muser] [int] NULL,
    [a_mydsatis] [nvarchar](255) NULL,
    [a_ofiyat1] [float] NULL,
    [a_ofiyat2] [float] NULL,
    [a_ofiyat3] [float] NULL,
    [a_ofiyat4] [float] NULL,
    [a_ofiyat5] [float] NULL,
    [a_ofiyat6] [float] NULL,
    [a_ofiyisk1] [float] NULL,
    [a_ofiyisk2] [float] NULL,
    [a_ofiyisk3] [float] NULL,
    [a_ofiyisk4] [float] NULL,
    [a_ofiyisk5] [float] NULL,
    [a_ofiyisk6] [float] NULL,
    [a_ofkurid1] [float] NULL,
    [a_ofkurid2] [float] NULL,
    [a_ofkurid3] [float] NULL,
    [a_ofkurid4] [float] NULL,
    [a_ofkurid5] [float] NULL,
    [a_ofkurid6] [float] NULL,
    [a_oivy] [float] NULL,
    [a_okod] [nvarchar](255) NULL,
    [a_opsgun] [float] NULL,
    [a_otvid] [int] NULL,
    [a_pesfkurid] [int] NULL,
    [a_puan] [float] NULL,
    [a_raf] [nvarchar](255) NULL,
    [a_refstokid] [int] NULL,
    [a_reftip] [nvarchar](255) NULL,
    [a_renk] [float] NULL,
    [a_renkadi] [nvarchar](255) NULL,
    [a_renkid] [int] NULL,
    [a_resim] [nvarchar](max) NULL,
    [a_sakdvor] [float] NULL,
    [a_sayfa_sayisi] [nvarchar](255) NULL,
    [a_selo] [float] NULL,
    [a_sfiyat] [float] NULL,
    [a_sfkurid] [int] NULL,
    [a_sfliste] [float] NULL,
    [a_sisk] [float] NULL,
    [a_son] [float] NULL,
    [a_subeid] [int] NULL,
    [a_tplu] [nvarchar](255) NULL,
    [a_uretim] [float] NULL,
    [a_uretim_ekmaliyet] [float] NULL,
    [a_vadfkurid] [int] NULL,
    [a_webyay] [float] NULL,
    [a_xagir] [float] NULL,
    [a_xboy] [float] NULL,
    [a_xen] [float] NULL,
    [a_xrenk] [float] NULL,
    [a_xursur] [float] NULL,
    [a_xyuk] [float] NULL,
    [a_yayinevi] [float] NULL,
    [a_yazar] [float] NULL,
    [a_ykasa] [nvarchar](255) NULL,
    [a_ykfiydeg] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stok_adlari] (
    [a_adi] [nvarchar](255) NULL,
    [a_dil_id] [int] NULL,
    [a_stk_id] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stok_asortidet] (
    [a_mas_id] [int] NULL,
    [a_miktar] [float] NULL,
    [a_stok_id] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stok_asortimas] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_barkod] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stok_dokuman] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_stok_id] [int] NULL,
    [a_tip] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stok_oznitelik] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stok_oznitelikveri] (
    [a_nit_id] [int] NULL,
    [a_stok_id] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stok_teknik_grup1] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stok_teknik_grup2] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_grup1] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokbeden] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL,
    [a_bed1] [nvarchar](255) NULL,
    [a_bed10] [nvarchar](255) NULL,
    [a_bed11] [nvarchar](255) NULL,
    [a_bed12] [nvarchar](255) NULL,
    [a_bed13] [nvarchar](255) NULL,
    [a_bed14] [nvarchar](255) NULL,
    [a_bed15] [nvarchar](255) NULL,
    [a_bed16] [nvarchar](255) NULL,
    [a_bed17] [nvarchar](255) NULL,
    [a_bed18] [nvarchar](255) NULL,
    [a_bed19] [nvarchar](255) NULL,
    [a_bed2] [nvarchar](255) NULL,
    [a_bed20] [nvarchar](255) NULL,
    [a_bed3] [nvarchar](255) NULL,
    [a_bed4] [nvarchar](255) NULL,
    [a_bed5] [nvarchar](255) NULL,
    [a_bed6] [nvarchar](255) NULL,
    [a_bed7] [nvarchar](255) NULL,
    [a_bed8] [nvarchar](255) NULL,
    [a_bed9] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_cuser] [int] NULL,
    [a_key] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_muser] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokboyut] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokboyutgrup] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokboyutgrupmas] (
    [a_sira] [int] NULL,
    [a_boyid] [int] NULL,
    [a_grpid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokboyutozellik] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_boyid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokbrm] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokdeg] (
    [a_id] [int] NULL,
    [a_ambid] [int] NULL,
    [a_bloke] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_cikan] [float] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_giren] [float] NULL,
    [a_kalan] [float] NULL,
    [a_maxstok] [float] NULL,
    [a_mdate] [datetime] NULL,
    [a_minstok] [float] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_onem] [nvarchar](255) NULL,
    [a_raf] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokfiypro] (
    [a_tur] [nvarchar](255) NULL,
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_btarih] [datetime] NULL,
    [a_cari_id] [int] NULL,
    [a_cgrup] [nvarchar](255) NULL,
    [a_cturu] [nvarchar](255) NULL,
    [a_fiyat] [float] NULL,
    [a_fiypol] [float] NULL,
    [a_grup1] [nvarchar](255) NULL,
    [a_grup2] [nvarchar](255) NULL,
    [a_grup3] [nvarchar](255) NULL,
    [a_grup4] [nvarchar](255) NULL,
    [a_grup5] [nvarchar](255) NULL,
    [a_grup6] [nvarchar](255) NULL,
    [a_isk] [float] NULL,
    [a_isk1] [float] NULL,
    [a_isk2] [float] NULL,
    [a_isk3] [float] NULL,
    [a_isk4] [float] NULL,
    [a_isk5] [float] NULL,
    [a_key] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_ogrup1] [nvarchar](255) NULL,
    [a_ogrup2] [nvarchar](255) NULL,
    [a_ogrup3] [nvarchar](255) NULL,
    [a_ogrup4] [nvarchar](255) NULL,
    [a_seviye] [int] NULL,
    [a_starih] [datetime] NULL,
    [a_stok_id] [int] NULL,
    [a_tumcari] [float] NULL,
    [a_tumstok] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokfiyprosube] (
    [a_pro_id] [int] NULL,
    [a_sube_id] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokgrup5] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokgrup6] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokgrup7] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokkavala] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_cuser] [int] NULL,
    [a_kav1] [nvarchar](255) NULL,
    [a_kav10] [nvarchar](255) NULL,
    [a_kav11] [nvarchar](255) NULL,
    [a_kav12] [nvarchar](255) NULL,
    [a_kav13] [nvarchar](255) NULL,
    [a_kav14] [nvarchar](255) NULL,
    [a_kav15] [nvarchar](255) NULL,
    [a_kav16] [nvarchar](255) NULL,
    [a_kav17] [nvarchar](255) NULL,
    [a_kav18] [nvarchar](255) NULL,
    [a_kav19] [nvarchar](255) NULL,
    [a_kav2] [nvarchar](255) NULL,
    [a_kav20] [nvarchar](255) NULL,
    [a_kav3] [nvarchar](255) NULL,
    [a_kav4] [nvarchar](255) NULL,
    [a_kav5] [nvarchar](255) NULL,
    [a_kav6] [nvarchar](255) NULL,
    [a_kav7] [nvarchar](255) NULL,
    [a_kav8] [nvarchar](255) NULL,
    [a_kav9] [nvarchar](255) NULL,
    [a_key] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_muser] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stoklot] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL,
    [a_bartip] [nvarchar](255) NULL,
    [a_bcarp] [float] NULL,
    [a_birim] [nvarchar](255) NULL,
    [a_fiyat] [float] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_lotadi] [nvarchar](255) NULL,
    [a_sid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokparti] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_b1] [nvarchar](255) NULL,
    [a_b2] [nvarchar](255) NULL,
    [a_b3] [nvarchar](255) NULL,
    [a_b4] [nvarchar](255) NULL,
    [a_b5] [nvarchar](255) NULL,
    [a_cari_id] [int] NULL,
    [a_cikan] [float] NULL,
    [a_depo_id] [int] NULL,
    [a_giren] [float] NULL,
    [a_lotno] [nvarchar](255) NULL,
    [a_partino] [nvarchar](255) NULL,
    [a_sonkultar] [datetime] NULL,
    [a_stok_id] [int] NULL,
    [a_tarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokrenk] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokrenkler] (
    [a_stok_id] [int] NULL,
    [a_renk_id] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stoksoru] (
    [a_id] [int] NULL,
    [a_adet] [float] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_cid] [int] NULL,
    [a_depo_id] [int] NULL,
    [a_durum] [nvarchar](255) NULL,
    [a_iadet] [float] NULL,
    [a_idep_id] [int] NULL,
    [a_istek_id] [int] NULL,
    [a_kisi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_not] [nvarchar](max) NULL,
    [a_sip_id] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_tel] [nvarchar](255) NULL,
    [a_telefon] [nvarchar](255) NULL,
    [a_yayinevi] [nvarchar](255) NULL,
    [a_yazar] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokstdboydet] (
    [a_boy] [float] NULL,
    [a_en] [float] NULL,
    [a_masid] [int] NULL,
    [a_yuk] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stokstdboymas] (
    [a_id] [int] NULL,
    [a_grup6] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stoktur] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_akpas] [float] NULL,
    [a_alkdvor] [float] NULL,
    [a_bloke] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_kiskod] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_renk] [float] NULL,
    [a_satkdvor] [float] NULL,
    [a_uyar] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stoktur1] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_akpas] [float] NULL,
    [a_bloke] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_gid] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_uyar] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stoktur2] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_akpas] [float] NULL,
    [a_bloke] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_gid] [int] NULL,
    [a_gid1] [float] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_uyar] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_stoktur3] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_akpas] [float] NULL,
    [a_bloke] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_gid] [int] NULL,
    [a_gid1] [float] NULL,
    [a_gid2] [float] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_uyar] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_sube] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL,
    [a_adres1] [nvarchar](max) NULL,
    [a_adres2] [nvarchar](max) NULL,
    [a_adres3] [nvarchar](max) NULL,
    [a_cari_id] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_telefon] [nvarchar](255) NULL,
    [a_vda] [nvarchar](255) NULL,
    [a_vno] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_sube_depo] (
    [a_depoid] [int] NULL,
    [a_subeid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_sube_kasa] (
    [a_kasaid] [int] NULL,
    [a_subeid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_sube_banka] (
    [a_bankaid] [int] NULL,
    [a_subeid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_sube_kul] (
    [a_subeid] [int] NULL,
    [a_userid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_sube_per] (
    [a_perid] [int] NULL,
    [a_subeid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_subeozel] (
    [a_subeid] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_tekdur] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_teklifbag] (
    [a_fisid] [int] NULL,
    [a_fissira] [int] NULL,
    [a_fistur] [float] NULL,
    [a_tekid] [int] NULL,
    [a_teksira] [int] NULL,
    [a_tektur] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_teklifdet] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_ambar_id] [int] NULL,
    [a_asorti_id] [int] NULL,
    [a_asorti_mik] [float] NULL,
    [a_barkod] [nvarchar](255) NULL,
    [a_bloke] [int] NULL,
    [a_brmfiy] [float] NULL,
    [a_cari_id] [int] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_durum] [int] NULL,
    [a_grpid] [int] NULL,
    [a_gsisko] [float] NULL,
    [a_gsiskt] [float] NULL,
    [a_indirim] [float] NULL,
    [a_isk] [float] NULL,
    [a_isk1] [float] NULL,
    [a_isk2] [float] NULL,
    [a_isk3] [float] NULL,
    [a_isk4] [float] NULL,
    [a_isk5] [float] NULL,
    [a_isktut] [float] NULL,
    [a_kapamik] [float] NULL,
    [a_kapsam] [nvarchar](255) NULL,
    [a_kdv] [float] NULL,
    [a_kdvtut] [float] NULL,
    [a_kesin] [int] NULL,
    [a_maladi] [nvarchar](255) NULL,
    [a_mik] [float] NULL,
    [a_perid] [int] NULL,
    [a_pozno] [nvarchar](255) NULL,
    [a_refsira] [int] NULL,
    [a_reftur] [nvarchar](255) NULL,
    [a_sbrm] [nvarchar](255) NULL,
    [a_sbrmcrp] [float] NULL,
    [a_sbrmfiy] [float] NULL,
    [a_sbrmmik] [float] NULL,
    [a_sirano] [int] NULL,
    [a_stok_id] [int] NULL,
    [a_sube_id] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_teslim] [datetime] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_teklifdetoz] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_izahat] [nvarchar](255) NULL,
    [a_no] [int] NULL,
    [a_ozellik] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_teklifgrup] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_mid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_teklifgrupbas] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_teklifmas] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_ambar_id] [int] NULL,
    [a_arfadres1] [nvarchar](max) NULL,
    [a_arfadres2] [nvarchar](max) NULL,
    [a_arfcari] [nvarchar](255) NULL,
    [a_arftelefon] [nvarchar](255) NULL,
    [a_arfvda] [nvarchar](255) NULL,
    [a_arfvno] [nvarchar](255) NULL,
    [a_asfadres1] [nvarchar](max) NULL,
    [a_asfadres2] [nvarchar](max) NULL,
    [a_asfcari] [nvarchar](255) NULL,
    [a_asftelefon] [nvarchar](255) NULL,
    [a_asfvda] [nvarchar](255) NULL,
    [a_asfvno] [nvarchar](255) NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_cari_id] [int] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_durum] [int] NULL,
    [a_fadres1] [nvarchar](max) NULL,
    [a_fadres2] [nvarchar](max) NULL,
    [a_fcari] [nvarchar](255) NULL,
    [a_fl_id] [int] NULL,
    [a_fvda] [nvarchar](255) NULL,
    [a_fvno] [nvarchar](255) NULL,
    [a_giskonto] [float] NULL,
    [a_is_ambsek] [nvarchar](255) NULL,
    [a_is_naksek] [nvarchar](255) NULL,
    [a_is_odesek] [nvarchar](255) NULL,
    [a_is_sevsek] [nvarchar](255) NULL,
    [a_isktop] [float] NULL,
    [a_kdvtevora] [float] NULL,
    [a_kdvtevtut] [float] NULL,
    [a_kdvtop] [float] NULL,
    [a_kesin] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_personel] [int] NULL,
    [a_sube_id] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_teslim] [datetime] NULL,
    [a_tuttop] [float] NULL,
    [a_ustyazi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_teklifrdet] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_brmfiy] [float] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_durum] [int] NULL,
    [a_grpid] [int] NULL,
    [a_gsisko] [float] NULL,
    [a_gsiskt] [float] NULL,
    [a_indirim] [float] NULL,
    [a_isk] [float] NULL,
    [a_isktut] [float] NULL,
    [a_kapamik] [float] NULL,
    [a_kapsam] [nvarchar](255) NULL,
    [a_kdv] [float] NULL,
    [a_kdvtut] [float] NULL,
    [a_maladi] [nvarchar](255) NULL,
    [a_mik] [float] NULL,
    [a_perid] [int] NULL,
    [a_pozno] [nvarchar](255) NULL,
    [a_ref_id] [int] NULL,
    [a_ref_mas] [float] NULL,
    [a_refsira] [int] NULL,
    [a_sbrm] [nvarchar](255) NULL,
    [a_sbrmcrp] [float] NULL,
    [a_sbrmfiy] [float] NULL,
    [a_sbrmmik] [float] NULL,
    [a_stok_id] [int] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_teklifrdetoz] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_izahat] [nvarchar](255) NULL,
    [a_no] [nvarchar](255) NULL,
    [a_ozellik] [nvarchar](255) NULL,
    [a_ref_mas] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_teklifrmas] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_ambar_id] [int] NULL,
    [a_arfadres1] [nvarchar](max) NULL,
    [a_arfadres2] [nvarchar](max) NULL,
    [a_arfcari] [nvarchar](255) NULL,
    [a_arftelefon] [nvarchar](255) NULL,
    [a_arfvda] [nvarchar](255) NULL,
    [a_arfvno] [nvarchar](255) NULL,
    [a_asfadres1] [nvarchar](max) NULL,
    [a_asfadres2] [nvarchar](max) NULL,
    [a_asfcari] [nvarchar](255) NULL,
    [a_asftelefon] [nvarchar](255) NULL,
    [a_asfvda] [nvarchar](255) NULL,
    [a_asfvno] [nvarchar](255) NULL,
    [a_bloke] [int] NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_cari_id] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_durum] [int] NULL,
    [a_fadres1] [nvarchar](max) NULL,
    [a_fadres2] [nvarchar](max) NULL,
    [a_fcari] [nvarchar](255) NULL,
    [a_fl_id] [int] NULL,
    [a_fvda] [nvarchar](255) NULL,
    [a_fvno] [nvarchar](255) NULL,
    [a_giskonto] [float] NULL,
    [a_is_ambsek] [nvarchar](255) NULL,
    [a_is_naksek] [nvarchar](255) NULL,
    [a_is_odesek] [nvarchar](255) NULL,
    [a_is_sevsek] [nvarchar](255) NULL,
    [a_isktop] [float] NULL,
    [a_kdvtevora] [float] NULL,
    [a_kdvtevtut] [float] NULL,
    [a_kdvtop] [float] NULL,
    [a_kesin] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_personel] [int] NULL,
    [a_ref_id] [int] NULL,
    [a_rev_ack] [nvarchar](max) NULL,
    [a_rev_date] [datetime] NULL,
    [a_rev_no] [nvarchar](255) NULL,
    [a_rev_user] [nvarchar](255) NULL,
    [a_sube_id] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_teslim] [datetime] NULL,
    [a_tuttop] [float] NULL,
    [a_ustyazi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_tekozdet] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_izahat] [nvarchar](255) NULL,
    [a_ozellik] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_tekozmas] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_uagacmas] (
    [a_id] [int] NULL,
    [a_sipadi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_urdal] (
    [a_id] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_urtpldet] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_aciklama] [nvarchar](max) NULL,
    [a_cdate] [datetime] NULL,
    [a_cuser] [int] NULL,
    [a_emir_id] [int] NULL,
    [a_fark] [float] NULL,
    [a_gerceklesen] [float] NULL,
    [a_key] [nvarchar](255) NULL,
    [a_masid] [int] NULL,
    [a_mdate] [datetime] NULL,
    [a_muser] [int] NULL,
    [a_planlanan] [float] NULL,
    [a_tarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_urtplmas] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_cid] [int] NULL,
    [a_cuser] [int] NULL,
    [a_gerceklesen] [float] NULL,
    [a_kalan] [float] NULL,
    [a_kesin] [int] NULL,
    [a_key] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_miktar] [float] NULL,
    [a_muser] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_uaid] [int] NULL,
    [a_ucdepoid] [int] NULL,
    [a_ugdepoid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_usergrup7] (
    [a_grup7] [nvarchar](255) NULL,
    [a_userid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_webkopru_sipmas] (
    [a_statu] [float] NULL,
    [a_websip_id] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_webkopru_sipmas_log] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_kargotakipno] [nvarchar](255) NULL,
    [a_statu] [float] NULL,
    [a_tarih] [datetime] NULL,
    [a_websip_id] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_yayinevi] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_yazar] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_zorunlualanlar] (
    [a_id] [int] NULL,
    [a_deger] [float] NULL,
    [a_form] [nvarchar](255) NULL,
    [a_ilkleme] [nvarchar](255) NULL,
    [a_metin] [nvarchar](max) NULL,
    [a_obje] [nvarchar](255) NULL,
    [a_tip] [int] NULL
);
GO

-- seed ---------------------------------------------------------------------------------------
INSERT INTO [dbo].[tbl_FFF_sube] ([a_kod], [a_adi], [a_cari_id]) VALUES (N'01', N'MERKEZ', 0);
GO
INSERT INTO [dbo].[tbl_FFF_sube_kul] ([a_subeid], [a_userid]) VALUES (1, 1);
GO
INSERT INTO [dbo].[tbl_FFF_ambar] ([a_id], [a_kod], [a_adi], [a_subeid], [a_cari_id]) VALUES (1, N'01', N'MERKEZ DEPO', 1, 0);
GO
INSERT INTO [dbo].[tbl_FFF_sube_depo] ([a_depoid], [a_subeid]) VALUES (1, 1);
GO
INSERT INTO [dbo].[tbl_FFF_kasa] ([a_id], [a_kod], [a_adi], [a_bloke]) VALUES (1, N'01', N'MERKEZ KASA', 0);
GO
-- The system payment types that ODETUR keeps from being changed (1, 2, 3 and 99), named as FIRMA and the sales forms name them.
INSERT INTO [dbo].[tbl_FFF_odetur] ([a_id], [a_kod], [a_adi]) VALUES (1, N'1', N'NAKİT'), (2, N'2', N'KREDİ KARTI TEK'), (3, N'3', N'KREDİ KARTI TAKSİT'), (99, N'99', N'PUAN İLE ÖDEME');
GO
-- The cheque and note slip types (the card counters of CekGirBord ... SenetCikBord), whose a_kod is the slip code that CSBORDRO writes.
INSERT INTO [dbo].[tbl_FFF_maxid] ([a_tur], [a_id], [a_adi], [a_kod], [a_max]) VALUES
(N'KART', 30, N'Çek Girişi', N'ÇG', 0), (N'KART', 31, N'Çek Çıkışı(Cari Hesaba)', N'ÇÇC', 0),
(N'KART', 32, N'Senet Girişi', N'SG', 0), (N'KART', 33, N'Senet Çıkışı(Cari Hesaba)', N'SÇC', 0);
GO
-- The first offer state, which a new offer takes.
INSERT INTO [dbo].[tbl_FFF_tekdur] ([a_id], [a_kod], [a_adi]) VALUES (1, N'01', N'Beklemede');
GO
-- The classes and groups of the uniform chart of accounts: an account's class is its code's first digit, its group the first two.
INSERT INTO [dbo].[tbl_FFF_muhsinif] ([a_kod], [a_adi]) VALUES
(1, N'DÖNEN VARLIKLAR'),
(2, N'DURAN VARLIKLAR'),
(3, N'KISA VADELİ YABANCI KAYNAKLAR'),
(4, N'UZUN VADELİ YABANCI KAYNAKLAR'),
(5, N'ÖZKAYNAKLAR'),
(6, N'GELİR TABLOSU HESAPLARI'),
(7, N'MALİYET HESAPLARI'),
(8, N'SERBEST HESAPLAR'),
(9, N'NAZIM HESAPLAR');
GO
INSERT INTO [dbo].[tbl_FFF_muhgrup] ([a_kod], [a_adi]) VALUES
(10, N'Hazır Değerler'), (11, N'Menkul Kıymetler'), (12, N'Ticari Alacaklar'), (13, N'Diğer Alacaklar'),
(15, N'Stoklar'), (17, N'Yıllara Yaygın İnşaat ve Onarım Maliyetleri'), (18, N'Gelecek Aylara Ait Giderler ve Gelir Tahakkukları'), (19, N'Diğer Dönen Varlıklar'),
(22, N'Ticari Alacaklar'), (23, N'Diğer Alacaklar'), (24, N'Mali Duran Varlıklar'), (25, N'Maddi Duran Varlıklar'),
(26, N'Maddi Olmayan Duran Varlıklar'), (27, N'Özel Tükenmeye Tabi Varlıklar'), (28, N'Gelecek Yıllara Ait Giderler ve Gelir Tahakkukları'), (29, N'Diğer Duran Varlıklar'),
(30, N'Mali Borçlar'), (32, N'Ticari Borçlar'), (33, N'Diğer Borçlar'), (34, N'Alınan Avanslar'),
(35, N'Yıllara Yaygın İnşaat ve Onarım Hakedişleri'), (36, N'Ödenecek Vergi ve Diğer Yükümlülükler'), (37, N'Borç ve Gider Karşılıkları'), (38, N'Gelecek Aylara Ait Gelirler ve Gider Tahakkukları'),
(39, N'Diğer Kısa Vadeli Yabancı Kaynaklar'), (40, N'Mali Borçlar'), (42, N'Ticari Borçlar'), (43, N'Diğer Borçlar'),
(44, N'Alınan Avanslar'), (47, N'Borç ve Gider Karşılıkları'), (48, N'Gelecek Yıllara Ait Gelirler ve Gider Tahakkukları'), (49, N'Diğer Uzun Vadeli Yabancı Kaynaklar'),
(50, N'Ödenmiş Sermaye'), (52, N'Sermaye Yedekleri'), (54, N'Kâr Yedekleri'), (57, N'Geçmiş Yıllar Kârları'),
(58, N'Geçmiş Yıllar Zararları'), (59, N'Dönem Net Kârı (Zararı)'), (60, N'Brüt Satışlar'), (61, N'Satış İndirimleri'),
(62, N'Satışların Maliyeti'), (63, N'Faaliyet Giderleri'), (64, N'Diğer Faaliyetlerden Olağan Gelir ve Kârlar'), (65, N'Diğer Faaliyetlerden Olağan Gider ve Zararlar'),
(66, N'Finansman Giderleri'), (67, N'Olağan Dışı Gelir ve Kârlar'), (68, N'Olağan Dışı Gider ve Zararlar'), (69, N'Dönem Net Kârı veya Zararı'),
(70, N'Maliyet Muhasebesi Bağlantı Hesapları'), (71, N'Direkt İlk Madde ve Malzeme Giderleri'), (72, N'Direkt İşçilik Giderleri'), (73, N'Genel Üretim Giderleri'),
(74, N'Hizmet Üretim Maliyeti'), (75, N'Araştırma ve Geliştirme Giderleri'), (76, N'Pazarlama, Satış ve Dağıtım Giderleri'), (77, N'Genel Yönetim Giderleri'),
(78, N'Finansman Giderleri'), (90, N'Nazım Hesaplar');
GO

CREATE TABLE [dbo].[tbl_FFF_IS_AMBSEK] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_IS_NAKSEK] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_IS_ODESEKIL] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_IS_SEVTES] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cari_grp1] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cari_grp2] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cari_grp3] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_cari_grp4] (
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_flisted] (
    [a_mid] [int] NULL,
    [a_stok_id] [int] NULL,
    [a_fiyat] [float] NULL,
    [a_isk1] [float] NULL,
    [a_isk2] [float] NULL,
    [a_isk3] [float] NULL,
    [a_isk4] [float] NULL,
    [a_isk5] [float] NULL,
    [a_isk6] [float] NULL,
    [a_did] [int] NULL
);
GO

-- ===== Stored procedures =====

-- the print designs are kept in the order of their key a_kid, as FIS_DIZ lists them (without ORDER BY) and finds one again by
-- its place in the list
CREATE CLUSTERED INDEX IX_tbl_FFF_fisdizmas ON [dbo].[tbl_FFF_fisdizmas] ([a_kid])
GO

-- MAASHESABItbl_FFF_: a person's pay for the days @ILKTAR..@SONTAR from the attendance rows (personelgiriscikis: time worked a
-- day, a_ciksaat - a_girsaat), the shift plan (personelvardiyamas/det: a day marked a_tatil is a holiday, a_mesaikatsayi its
-- multiplier) and the leave (personelizinleri), by the card's rates (personel): hours up to the daily hours (a_gunlukmesaisaat,
-- 8 when none) are normal hours at the hourly wage (a_saatucret), the rest overtime at the overtime rate (a_fazlamesaiucret);
-- hours worked on a Sunday (weekly holiday) or a holiday of the plan are paid at those rates times the day's multiplier, as the
-- program pays hours x rate + overtime hours x overtime rate. Monthly pay (@AYLIK 1) is the salary (a_maas) less the hours
-- missing on a working day at the hourly wage; hourly pay is the hours worked plus a leave day's hours. The columns are those
-- p_hakedis lists; Prim and Kesinti start at 0, EkUcret is the card's a_ekucret.
CREATE PROCEDURE MAASHESABItbl_FFF_
    @PERID int,
    @ILKTAR datetime,
    @SONTAR datetime,
    @AYLIK bit = 0
AS
DECLARE @MAAS float = 0, @SAATUCRET float = 0, @MESAIUCRET float = 0, @GUNSAAT float = 8, @EKUCRET float = 0
SELECT @MAAS = ISNULL(CAST(NULLIF(LTRIM(RTRIM(a_maas)), '') AS float), 0), @SAATUCRET = ISNULL(a_saatucret, 0),
       @MESAIUCRET = ISNULL(a_fazlamesaiucret, 0), @GUNSAAT = ISNULL(NULLIF(a_gunlukmesaisaat, 0), 8), @EKUCRET = ISNULL(a_ekucret, 0)
  FROM tbl_FFF_personel WHERE a_id = @PERID
DECLARE @NS float = 0, @NM float = 0, @HS float = 0, @HM float = 0, @RS float = 0, @RM float = 0
DECLARE @HU float = 0, @HMU float = 0, @RU float = 0, @RMU float = 0, @IZIN float = 0, @EKSIK float = 0
DECLARE @GUN datetime = @ILKTAR, @DK float, @SAAT float, @FAZLA float, @TATIL int, @KAT float, @IZINLI int
WHILE @GUN <= @SONTAR
BEGIN
    SELECT @DK = ISNULL(SUM(DATEDIFF(minute, a_girsaat, a_ciksaat)), 0) FROM tbl_FFF_personelgiriscikis
     WHERE a_userid = @PERID AND a_tarih >= @GUN AND a_tarih < DATEADD(day, 1, @GUN)
    SET @FAZLA = CASE WHEN @DK / 60.0 > @GUNSAAT THEN @DK / 60.0 - @GUNSAAT ELSE 0 END
    SET @SAAT = @DK / 60.0 - @FAZLA
    SET @TATIL = NULL
    SET @KAT = NULL
    SELECT @TATIL = ISNULL(D.a_tatil, 0), @KAT = D.a_mesaikatsayi
      FROM tbl_FFF_personelvardiyadet D INNER JOIN tbl_FFF_personelvardiyamas M ON M.a_id = D.a_vardiyaid
     WHERE M.a_personelid = @PERID AND D.a_tarih >= @GUN AND D.a_tarih < DATEADD(day, 1, @GUN)
    SET @KAT = ISNULL(NULLIF(@KAT, 0), 1)
    SELECT @IZINLI = COUNT(*) FROM tbl_FFF_personelizinleri WHERE a_perid = @PERID AND a_bastar < DATEADD(day, 1, @GUN) AND a_bittar >= @GUN
    IF DATEPART(dw, @GUN) = 7
    BEGIN
        SET @HS = @HS + @SAAT
        SET @HM = @HM + @FAZLA
        SET @HU = @HU + @SAAT * @SAATUCRET * @KAT
        SET @HMU = @HMU + @FAZLA * @MESAIUCRET * @KAT
    END
    ELSE IF @TATIL = 1
    BEGIN
        SET @RS = @RS + @SAAT
        SET @RM = @RM + @FAZLA
        SET @RU = @RU + @SAAT * @SAATUCRET * @KAT
        SET @RMU = @RMU + @FAZLA * @MESAIUCRET * @KAT
    END
    ELSE
    BEGIN
        SET @NS = @NS + @SAAT
        SET @NM = @NM + @FAZLA
        IF @IZINLI > 0 AND @SAAT = 0
            SET @IZIN = @IZIN + 1
        ELSE IF @SAAT < @GUNSAAT AND (@SAAT > 0 OR @TATIL IS NOT NULL)
            SET @EKSIK = @EKSIK + @GUNSAAT - @SAAT
    END
    SET @GUN = DATEADD(day, 1, @GUN)
END
DECLARE @NU float = CASE WHEN @AYLIK = 1 THEN @MAAS ELSE @NS * @SAATUCRET END
DECLARE @IU float = CASE WHEN @AYLIK = 1 THEN 0 ELSE @IZIN * @GUNSAAT * @SAATUCRET END
DECLARE @TOPLAM float = @NU + @NM * @MESAIUCRET + @HU + @HMU + @RU + @RMU + @IU - CASE WHEN @AYLIK = 1 THEN @EKSIK * @SAATUCRET ELSE 0 END
SELECT a_id AS PID, a_kod AS PKOD, a_adi AS PADI, @TOPLAM AS TOPLAMUCRET, CAST(0 AS float) AS Prim, CAST(0 AS float) AS Kesinti,
       @EKUCRET AS EkUcret, @TOPLAM + @EKUCRET AS Hakedis, @NS AS NORMALCALISMASAAT, @NU AS NORMALUCRET,
       @NM AS NORMALMESAILICALISMASAAT, @NM * @MESAIUCRET AS MESAICALISMAUCRET, @HS AS HTATILCALISMASAAT, @HU AS HTATILUCRET,
       @HM AS HTATILMESAILICALISMASAAT, @HMU AS HTATILMESAICALISMAUCRET, @RS AS RTATILCALISMASAAT, @RU AS RTATILUCRET,
       @RM AS RTATILMESAILICALISMASAAT, @RMU AS RTATILMESAICALISMAUCRET, @IU AS IZINUCRETI, @EKSIK AS KESINTISAAT
  FROM tbl_FFF_personel WHERE a_id = @PERID
GO

-- MAASHESABIAYLIKtbl_FFF_: a person's monthly pay for @ILKTAR..@SONTAR (p_hakedis, pay method 1)
CREATE PROCEDURE MAASHESABIAYLIKtbl_FFF_
    @PERID int,
    @ILKTAR datetime,
    @SONTAR datetime
AS
EXEC MAASHESABItbl_FFF_ @PERID = @PERID, @ILKTAR = @ILKTAR, @SONTAR = @SONTAR, @AYLIK = 1
GO

-- MAASHESABISAATLIKtbl_FFF_: a person's hourly pay for @ILKTAR..@SONTAR (p_hakedis, pay method 2 and the rest)
CREATE PROCEDURE MAASHESABISAATLIKtbl_FFF_
    @PERID int,
    @ILKTAR datetime,
    @SONTAR datetime
AS
EXEC MAASHESABItbl_FFF_ @PERID = @PERID, @ILKTAR = @ILKTAR, @SONTAR = @SONTAR, @AYLIK = 0
GO
