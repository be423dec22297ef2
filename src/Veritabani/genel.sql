-- GALBEREX database: the shared tables (users and their rights, firms, periods, parameters,
-- currencies, the dictionary, scratch tables of the reports ...). T-SQL for SQL Server; on this
-- machine stubs/sqlserver/baslat.sh loads it through the PostgreSQL stand-in. Written from the
-- columns that the program's queries read and write. A firm's tables are in firma.sql, a
-- period's tables in donem.sql.
-- Seed: user 1 ADMIN (password 1234, stored as plain text in tbl_user.a_sifre; user 1 is the one the
-- program treats as the administrator) with every menu right, firm 001 (tbl_firma.a_id 1) with
-- period 01 (tbl_peryot a_id 1, a_sira 1), and the report-path parameter 121 the start reads.

CREATE TABLE [dbo].[L_ANALIZ] (
    [a_id] [int] NULL,
    [a_alanadi] [nvarchar](255) NULL,
    [a_fontadi] [nvarchar](255) NULL,
    [a_formadi] [nvarchar](255) NULL,
    [a_nesneadi] [nvarchar](255) NULL,
    [a_nesnetext] [nvarchar](255) NULL,
    [a_nesnetur] [nvarchar](255) NULL,
    [a_proje] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[L_LISAN] (
    [a_id] [int] NULL,
    [a_alanadi] [nvarchar](255) NULL,
    [a_arapca] [nvarchar](255) NULL,
    [a_azeri] [nvarchar](255) NULL,
    [a_cince] [nvarchar](255) NULL,
    [a_english] [nvarchar](255) NULL,
    [a_farsca] [nvarchar](255) NULL,
    [a_flameng] [nvarchar](255) NULL,
    [a_formadi] [nvarchar](255) NULL,
    [a_french] [nvarchar](255) NULL,
    [a_german] [nvarchar](255) NULL,
    [a_ispanyol] [nvarchar](max) NULL,
    [a_italyan] [nvarchar](255) NULL,
    [a_japonca] [nvarchar](255) NULL,
    [a_nesneadi] [nvarchar](255) NULL,
    [a_nesnetext] [nvarchar](255) NULL,
    [a_nesnetur] [nvarchar](255) NULL,
    [a_proje] [nvarchar](255) NULL,
    [a_russian] [nvarchar](255) NULL,
    [a_turkce] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[L_SOZLUK] (
    [a_arapca] [nvarchar](255) NULL,
    [a_azeri] [nvarchar](255) NULL,
    [a_cince] [nvarchar](255) NULL,
    [a_code] [float] NULL,
    [a_english] [nvarchar](255) NULL,
    [a_farsca] [nvarchar](255) NULL,
    [a_flameng] [nvarchar](255) NULL,
    [a_french] [nvarchar](255) NULL,
    [a_german] [nvarchar](255) NULL,
    [a_ispanyol] [nvarchar](max) NULL,
    [a_italyan] [nvarchar](255) NULL,
    [a_japonca] [nvarchar](255) NULL,
    [a_russian] [nvarchar](255) NULL,
    [a_turkce] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_aciklamalar] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_ack] [nvarchar](max) NULL,
    [a_yerid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_alanad] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_arasira] (
    [a_sira] [int] NULL,
    [a_baslik] [nvarchar](255) NULL,
    [a_modul] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_dbver] (
    [a_modul] [nvarchar](255) NULL,
    [a_nosu] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_dgv_col_set] (
    [a_dgvname] [nvarchar](255) NULL,
    [a_form] [nvarchar](255) NULL,
    [a_proje] [nvarchar](255) NULL,
    [a_userid] [int] NULL,
    [a_kolon] [nvarchar](255) NULL,
    [a_sira] [int] NULL,
    [a_genislik] [int] NULL,
    [a_gorunur] [bit] NULL
);
GO

CREATE TABLE [dbo].[tbl_diller] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_doviz] (
    [a_tur] [int] NULL,
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_abrm] [nvarchar](255) NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_bloke] [int] NULL,
    [a_bsay] [nvarchar](255) NULL,
    [a_cuser] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_muser] [int] NULL,
    [a_sd] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_dovkur] (
    [a_did] [int] NULL,
    [a_spsatis] [float] NULL,
    [a_spalis] [float] NULL,
    [a_tarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_kulparam] (
    [a_1kulid] [int] NULL,
    [a_2kod] [nvarchar](255) NULL,
    [a_3grup] [nvarchar](255) NULL,
    [a_4sdeger] [nvarchar](max) NULL,
    [a_5ldeger] [int] NULL,
    [a_6ideger] [int] NULL,
    [a_7ack] [nvarchar](max) NULL
);
GO

CREATE TABLE [dbo].[tbl_earsivdurum] (
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL
);
GO

CREATE TABLE [dbo].[tbl_efaturadurum] (
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL
);
GO

CREATE TABLE [dbo].[tbl_fatklm] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_adr_adi] [nvarchar](255) NULL,
    [a_adr_adres1] [nvarchar](max) NULL,
    [a_adr_adres2] [nvarchar](max) NULL,
    [a_adr_adres3] [nvarchar](max) NULL,
    [a_adr_email] [nvarchar](255) NULL,
    [a_adr_fax] [nvarchar](255) NULL,
    [a_adr_gsm] [nvarchar](255) NULL,
    [a_adr_pkod] [nvarchar](255) NULL,
    [a_adr_sehir] [nvarchar](255) NULL,
    [a_adr_tel] [nvarchar](255) NULL,
    [a_adr_ulke] [float] NULL,
    [a_adr_ulkes] [nvarchar](255) NULL,
    [a_adr_vdaire] [nvarchar](255) NULL,
    [a_adr_vnosu] [nvarchar](255) NULL,
    [a_adr_web] [nvarchar](255) NULL,
    [a_ambar_id] [int] NULL,
    [a_aratoplam] [float] NULL,
    [a_asorti_ack] [nvarchar](max) NULL,
    [a_asorti_id] [int] NULL,
    [a_asorti_mik] [float] NULL,
    [a_atar] [datetime] NULL,
    [a_bloke] [int] NULL,
    [a_brmfiy] [float] NULL,
    [a_cari_id] [int] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_durum] [int] NULL,
    [a_fatfiyat] [float] NULL,
    [a_gc] [nvarchar](255) NULL,
    [a_ino] [nvarchar](255) NULL,
    [a_irsaliyeler] [nvarchar](255) NULL,
    [a_irsaliyeler1] [nvarchar](255) NULL,
    [a_irsaliyeler2] [nvarchar](255) NULL,
    [a_irsaliyeler3] [nvarchar](255) NULL,
    [a_irsaliyeler4] [nvarchar](255) NULL,
    [a_isk] [float] NULL,
    [a_isk1] [float] NULL,
    [a_isk2] [float] NULL,
    [a_isk3] [float] NULL,
    [a_isk4] [float] NULL,
    [a_isk5] [float] NULL,
    [a_isktut] [float] NULL,
    [a_itur] [nvarchar](255) NULL,
    [a_kdv] [float] NULL,
    [a_kdvtut] [float] NULL,
    [a_kdvyuv] [float] NULL,
    [a_kesin] [int] NULL,
    [a_km1] [nvarchar](255) NULL,
    [a_km2] [nvarchar](255) NULL,
    [a_km3] [nvarchar](255) NULL,
    [a_km4] [nvarchar](255) NULL,
    [a_km5] [nvarchar](255) NULL,
    [a_ko1] [nvarchar](255) NULL,
    [a_ko2] [nvarchar](255) NULL,
    [a_ko3] [nvarchar](255) NULL,
    [a_ko4] [nvarchar](255) NULL,
    [a_ko5] [nvarchar](255) NULL,
    [a_kt1] [nvarchar](255) NULL,
    [a_kt2] [nvarchar](255) NULL,
    [a_kt3] [nvarchar](255) NULL,
    [a_kt4] [nvarchar](255) NULL,
    [a_kt5] [nvarchar](255) NULL,
    [a_mik] [float] NULL,
    [a_oivt] [float] NULL,
    [a_oivy] [float] NULL,
    [a_otvt] [nvarchar](255) NULL,
    [a_otvy] [nvarchar](255) NULL,
    [a_sbrm] [nvarchar](255) NULL,
    [a_sbrmcrp] [float] NULL,
    [a_sbrmfiy] [float] NULL,
    [a_sbrmmik] [float] NULL,
    [a_sirano] [int] NULL,
    [a_slot1] [nvarchar](255) NULL,
    [a_slot2] [nvarchar](255) NULL,
    [a_slot3] [nvarchar](255) NULL,
    [a_slot4] [nvarchar](255) NULL,
    [a_slot5] [nvarchar](255) NULL,
    [a_stok_id] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL,
    [a_user] [int] NULL,
    [a_xid] [int] NULL,
    [a_xsira] [int] NULL,
    [a_xtur] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_firma] (
    [a_id] [int] NULL,
    [a_aadi] [nvarchar](255) NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_atel] [nvarchar](255) NULL,
    [a_bloke] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_duzadi] [nvarchar](255) NULL,
    [a_duzeposta] [nvarchar](255) NULL,
    [a_duzimz] [nvarchar](255) NULL,
    [a_duztckino] [nvarchar](255) NULL,
    [a_duzvno] [nvarchar](255) NULL,
    [a_ebynvn] [nvarchar](255) NULL,
    [a_efatura] [nvarchar](255) NULL,
    [a_eposta] [nvarchar](255) NULL,
    [a_fadres1] [nvarchar](max) NULL,
    [a_fadres2] [nvarchar](max) NULL,
    [a_fadres3] [nvarchar](max) NULL,
    [a_faliyet] [nvarchar](255) NULL,
    [a_ffax] [nvarchar](255) NULL,
    [a_fsehir] [nvarchar](255) NULL,
    [a_ftel] [nvarchar](255) NULL,
    [a_fvd] [nvarchar](255) NULL,
    [a_fvdkod] [nvarchar](255) NULL,
    [a_fvn] [nvarchar](255) NULL,
    [a_kod] [nvarchar](10) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_peryot] [nvarchar](255) NULL,
    [a_soyadi] [nvarchar](255) NULL,
    [a_tckino] [nvarchar](255) NULL,
    [a_tel] [nvarchar](255) NULL,
    [a_tip] [int] NULL,
    [a_tsicil] [nvarchar](255) NULL,
    [a_veradi] [nvarchar](255) NULL,
    [a_veralan] [nvarchar](255) NULL,
    [a_vereposta] [nvarchar](255) NULL,
    [a_verimz] [nvarchar](255) NULL,
    [a_verno] [nvarchar](255) NULL,
    [a_versoyadi] [nvarchar](255) NULL,
    [a_vertckino] [nvarchar](255) NULL,
    [a_vertelefon] [nvarchar](255) NULL,
    [a_vertip] [nvarchar](255) NULL,
    [a_vertsicil] [nvarchar](255) NULL,
    [a_vervno] [nvarchar](255) NULL,
    [a_xmlfile] [nvarchar](max) NULL,
    [a_yetkili] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_firmaaktar] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_aktif] [int] NULL,
    [a_hadi] [nvarchar](255) NULL,
    [a_hfadi] [nvarchar](255) NULL,
    [a_hfdon] [nvarchar](255) NULL,
    [a_hfno] [nvarchar](255) NULL,
    [a_hsql] [nvarchar](max) NULL
);
GO

CREATE TABLE [dbo].[tbl_fiyattanim] (
    [a_id] [int] NULL,
    [a_depoid] [int] NULL,
    [a_fiyat1] [float] NULL,
    [a_fiyat2] [float] NULL,
    [a_fiyat3] [float] NULL,
    [a_fiyat4] [float] NULL,
    [a_fiyat5] [float] NULL,
    [a_fiyat6] [float] NULL,
    [a_piyasa] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[TBL_FR_RAP] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_sinif] [int] NOT NULL DEFAULT 0,
    [a_adi] [nvarchar](100) NULL,
    [a_dosya] [nvarchar](100) NULL,
    [a_sql] [nvarchar](max) NULL
);
GO

CREATE TABLE [dbo].[tbl_fr_rapkr] (
    [a_tur] [nvarchar](50) NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_bag] [nvarchar](255) NULL,
    [a_bsql] [nvarchar](max) NULL,
    [a_deg1] [nvarchar](255) NULL,
    [a_deg2] [nvarchar](255) NULL,
    [a_kos] [nvarchar](255) NULL,
    [a_sanal] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_gay] (
    [a_id] [int] NULL,
    [a_ad] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_gaytahsilatliste] (
    [a_cari_id] [int] NULL,
    [a_gecgun] [float] NULL,
    [a_geckalantop] [float] NULL,
    [a_gecodenetop] [float] NULL,
    [a_gectuttop] [float] NULL,
    [a_kalantop] [float] NULL,
    [a_kalantop0] [float] NULL,
    [a_kalantop1] [float] NULL,
    [a_kalantop2] [float] NULL,
    [a_odenetop] [float] NULL,
    [a_odenetop0] [float] NULL,
    [a_odenetop1] [float] NULL,
    [a_odenetop2] [float] NULL,
    [a_sonrakalantop] [float] NULL,
    [a_sonraodenetop] [float] NULL,
    [a_sonratuttop] [float] NULL,
    [a_tuttop] [float] NULL,
    [a_tuttop0] [float] NULL,
    [a_tuttop1] [float] NULL,
    [a_tuttop2] [float] NULL,
    [a_user] [int] NULL,
    [a_yil] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_gceksen] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_banka] [float] NULL,
    [a_borclu] [nvarchar](255) NULL,
    [a_bordrono] [int] NULL,
    [a_bordrotar] [datetime] NULL,
    [a_crtar] [datetime] NULL,
    [a_durum] [int] NULL,
    [a_kcad] [nvarchar](255) NULL,
    [a_kckod] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_masterid] [int] NULL,
    [a_portno] [nvarchar](255) NULL,
    [a_serino] [nvarchar](255) NULL,
    [a_tahid] [int] NULL,
    [a_tahtur] [float] NULL,
    [a_tanzimtar] [datetime] NULL,
    [a_tutar] [float] NULL,
    [a_user] [int] NULL,
    [a_vadetar] [datetime] NULL,
    [bnk_adi] [nvarchar](255) NULL,
    [bnk_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_geksdet] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_1birim] [nvarchar](255) NULL,
    [a_1brmcar] [float] NULL,
    [a_2birim] [nvarchar](255) NULL,
    [a_2brmcar] [float] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_belgeno] [nvarchar](255) NULL,
    [a_birim] [nvarchar](255) NULL,
    [a_brmfiy] [float] NULL,
    [a_cadi] [nvarchar](255) NULL,
    [a_ckod] [nvarchar](255) NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_gc] [nvarchar](255) NULL,
    [a_isktut] [float] NULL,
    [a_islemno] [nvarchar](255) NULL,
    [a_kdvtut] [float] NULL,
    [a_mebla_a] [float] NULL,
    [a_mebla_b] [float] NULL,
    [a_mik] [float] NULL,
    [a_sack] [nvarchar](max) NULL,
    [a_sadi] [nvarchar](255) NULL,
    [a_sbrm] [nvarchar](255) NULL,
    [a_sbrmcrp] [float] NULL,
    [a_sbrmfiy] [float] NULL,
    [a_sbrmmik] [float] NULL,
    [a_sevkadres] [nvarchar](max) NULL,
    [a_skod] [nvarchar](255) NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL,
    [a_uid] [int] NULL,
    [a_vtarih] [datetime] NULL,
    [a_ybakiye] [float] NULL,
    [a_yer] [nvarchar](255) NULL,
    [a_yerid] [int] NULL,
    [a_yertur] [float] NULL,
    [d_alacak] [float] NULL,
    [d_borc] [float] NULL,
    [grup1] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_gmaliyet] (
    [a_sira] [int] NULL,
    [a_cikbrmfiy] [float] NULL,
    [a_cikmik] [float] NULL,
    [a_ciktar] [datetime] NULL,
    [a_ciktutar] [float] NULL,
    [a_girbrmfiy] [float] NULL,
    [a_girmik] [float] NULL,
    [a_girtar] [datetime] NULL,
    [a_girtutar] [float] NULL,
    [a_kalan] [float] NULL,
    [a_kalanbrmfiy] [float] NULL,
    [a_kalantutar] [float] NULL,
    [a_kulkod] [float] NULL,
    [a_stokid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_gmuhent] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_alacak] [float] NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_borc] [float] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_kdv] [float] NULL,
    [a_kid] [int] NULL,
    [a_ktip] [nvarchar](255) NULL,
    [a_mftur] [nvarchar](255) NULL,
    [a_mhid] [int] NULL,
    [a_mhkod] [nvarchar](255) NULL,
    [a_tarih] [datetime] NULL,
    [a_vtarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_gmuhentlog] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_alacak] [float] NULL,
    [a_borc] [float] NULL,
    [a_kdv] [float] NULL,
    [a_kid] [int] NULL,
    [a_ktip] [nvarchar](255) NULL,
    [a_mftur] [nvarchar](255) NULL,
    [a_mhid] [int] NULL,
    [a_mhkod] [nvarchar](255) NULL,
    [a_tarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_gmuhmuavin] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_alacak] [float] NULL,
    [a_belgetur] [float] NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_borc] [float] NULL,
    [a_devbak] [float] NULL,
    [a_odalacak] [float] NULL,
    [a_odborc] [float] NULL,
    [a_tarih] [datetime] NULL,
    [a_userid] [int] NULL,
    [a_yevmno] [int] NULL,
    [hadi] [nvarchar](255) NULL,
    [kod] [nvarchar](255) NULL,
    [tur] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_gmutabakatliste] (
    [a_alacak] [float] NULL,
    [a_borc] [float] NULL,
    [a_cariid] [int] NULL,
    [a_user] [int] NULL,
    [alt_bakiye_ba] [nvarchar](255) NULL,
    [bakiye_yazi] [nvarchar](255) NULL,
    [h_bakiye] [float] NULL,
    [h_bakiyetur] [nvarchar](255) NULL,
    [ust_bakiye_ba] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_gnakitgc] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_banka_id] [int] NULL,
    [a_belgeno] [nvarchar](255) NULL,
    [a_bloke] [int] NULL,
    [a_cari_id] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_gc] [nvarchar](255) NULL,
    [a_islemno] [nvarchar](255) NULL,
    [a_kasa_id] [int] NULL,
    [a_mdate] [datetime] NULL,
    [a_mebla] [float] NULL,
    [a_mebla_yekun] [float] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_odenen] [float] NULL,
    [a_odid] [int] NULL,
    [a_odyer] [nvarchar](255) NULL,
    [a_personel_id] [int] NULL,
    [a_ref_id] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_tip] [nvarchar](255) NULL,
    [a_user] [int] NULL,
    [a_vtarih] [datetime] NULL,
    [a_yer] [nvarchar](255) NULL,
    [a_yerid] [int] NULL,
    [a_yertur] [float] NULL,
    [mf_id] [int] NULL,
    [mf_tur] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_grup1] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_grup2] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_g1] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_grup3] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_g1] [float] NULL,
    [a_g2] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_grup4] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_g1] [float] NULL,
    [a_g2] [float] NULL,
    [a_g3] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_gsipsevk] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_ambar_id] [int] NULL,
    [a_atar] [datetime] NULL,
    [a_barkod] [nvarchar](255) NULL,
    [a_birim] [nvarchar](255) NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_brmfiy] [float] NULL,
    [a_cari_id] [int] NULL,
    [a_cyansit] [nvarchar](255) NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_durum] [int] NULL,
    [a_grup1] [float] NULL,
    [a_grup2] [float] NULL,
    [a_grup3] [float] NULL,
    [a_grup4] [float] NULL,
    [a_grup5] [nvarchar](255) NULL,
    [a_grup6] [nvarchar](255) NULL,
    [a_gsisko] [float] NULL,
    [a_isk] [float] NULL,
    [a_isk1] [float] NULL,
    [a_isk2] [float] NULL,
    [a_isk3] [float] NULL,
    [a_isk4] [float] NULL,
    [a_isk5] [float] NULL,
    [a_kalan] [float] NULL,
    [a_kapamik] [float] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_marka] [nvarchar](255) NULL,
    [a_mik] [float] NULL,
    [a_model] [nvarchar](255) NULL,
    [a_refsira] [int] NULL,
    [a_sakdvor] [float] NULL,
    [a_sevk] [float] NULL,
    [a_sirano] [int] NULL,
    [a_stok_id] [int] NULL,
    [a_sube_id] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_teslim] [datetime] NULL,
    [a_tutar] [float] NULL,
    [s_adi] [nvarchar](255) NULL,
    [s_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_gsmik] (
    [a_id] [int] NULL,
    [a_cik] [float] NULL,
    [a_cikmaliyet] [float] NULL,
    [a_gir] [float] NULL,
    [a_girmaliyet] [float] NULL,
    [a_user] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_gtahsilatliste] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_ambar_id] [int] NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_cari_id] [int] NULL,
    [a_farkgun] [int] NULL,
    [a_fattur] [float] NULL,
    [a_gc] [nvarchar](255) NULL,
    [a_gecgun] [int] NULL,
    [a_ka] [nvarchar](255) NULL,
    [a_kalantop] [float] NULL,
    [a_odegun] [nvarchar](255) NULL,
    [a_odenetop] [float] NULL,
    [a_tahsiltarihi] [datetime] NULL,
    [a_tarih] [datetime] NULL,
    [a_tuttop] [float] NULL,
    [a_user] [int] NULL,
    [a_vadegun] [int] NULL,
    [a_vadetarihi] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_gtaktahsil] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_borcu] [float] NULL,
    [a_cid] [int] NULL,
    [a_eborc] [float] NULL,
    [a_fid] [int] NULL,
    [a_fisno] [int] NULL,
    [a_gun] [int] NULL,
    [a_kalan] [float] NULL,
    [a_kid] [int] NULL,
    [a_odeme] [nvarchar](255) NULL,
    [a_odenen] [float] NULL,
    [a_odetur] [nvarchar](255) NULL,
    [a_otarih] [datetime] NULL,
    [a_sodenen] [float] NULL,
    [a_t1] [nvarchar](255) NULL,
    [a_t10] [nvarchar](255) NULL,
    [a_t100] [nvarchar](255) NULL,
    [a_t11] [nvarchar](255) NULL,
    [a_t12] [nvarchar](255) NULL,
    [a_t13] [nvarchar](255) NULL,
    [a_t14] [nvarchar](255) NULL,
    [a_t15] [nvarchar](255) NULL,
    [a_t16] [nvarchar](255) NULL,
    [a_t17] [nvarchar](255) NULL,
    [a_t18] [nvarchar](255) NULL,
    [a_t19] [nvarchar](255) NULL,
    [a_t2] [nvarchar](255) NULL,
    [a_t20] [nvarchar](255) NULL,
    [a_t21] [nvarchar](255) NULL,
    [a_t22] [nvarchar](255) NULL,
    [a_t23] [nvarchar](255) NULL,
    [a_t24] [nvarchar](255) NULL,
    [a_t25] [nvarchar](255) NULL,
    [a_t26] [nvarchar](255) NULL,
    [a_t27] [nvarchar](255) NULL,
    [a_t28] [nvarchar](255) NULL,
    [a_t29] [nvarchar](255) NULL,
    [a_t3] [nvarchar](255) NULL,
    [a_t30] [nvarchar](255) NULL,
    [a_t31] [nvarchar](255) NULL,
    [a_t32] [nvarchar](255) NULL,
    [a_t33] [nvarchar](255) NULL,
    [a_t34] [nvarchar](255) NULL,
    [a_t35] [nvarchar](255) NULL,
    [a_t36] [nvarchar](255) NULL,
    [a_t37] [nvarchar](255) NULL,
    [a_t38] [nvarchar](255) NULL,
    [a_t39] [nvarchar](255) NULL,
    [a_t4] [nvarchar](255) NULL,
    [a_t40] [nvarchar](255) NULL,
    [a_t41] [nvarchar](255) NULL,
    [a_t42] [nvarchar](255) NULL,
    [a_t43] [nvarchar](255) NULL,
    [a_t44] [nvarchar](255) NULL,
    [a_t45] [nvarchar](255) NULL,
    [a_t46] [nvarchar](255) NULL,
    [a_t47] [nvarchar](255) NULL,
    [a_t48] [nvarchar](255) NULL,
    [a_t49] [nvarchar](255) NULL,
    [a_t5] [nvarchar](255) NULL,
    [a_t50] [nvarchar](255) NULL,
    [a_t51] [nvarchar](255) NULL,
    [a_t52] [nvarchar](255) NULL,
    [a_t53] [nvarchar](255) NULL,
    [a_t54] [nvarchar](255) NULL,
    [a_t55] [nvarchar](255) NULL,
    [a_t56] [nvarchar](255) NULL,
    [a_t57] [nvarchar](255) NULL,
    [a_t58] [nvarchar](255) NULL,
    [a_t59] [nvarchar](255) NULL,
    [a_t6] [nvarchar](255) NULL,
    [a_t60] [nvarchar](255) NULL,
    [a_t61] [nvarchar](255) NULL,
    [a_t62] [nvarchar](255) NULL,
    [a_t63] [nvarchar](255) NULL,
    [a_t64] [nvarchar](255) NULL,
    [a_t65] [nvarchar](255) NULL,
    [a_t66] [nvarchar](255) NULL,
    [a_t67] [nvarchar](255) NULL,
    [a_t68] [nvarchar](255) NULL,
    [a_t69] [nvarchar](255) NULL,
    [a_t7] [nvarchar](255) NULL,
    [a_t70] [nvarchar](255) NULL,
    [a_t71] [nvarchar](255) NULL,
    [a_t72] [nvarchar](255) NULL,
    [a_t73] [nvarchar](255) NULL,
    [a_t74] [nvarchar](255) NULL,
    [a_t75] [nvarchar](255) NULL,
    [a_t76] [nvarchar](255) NULL,
    [a_t77] [nvarchar](255) NULL,
    [a_t78] [nvarchar](255) NULL,
    [a_t79] [nvarchar](255) NULL,
    [a_t8] [nvarchar](255) NULL,
    [a_t80] [nvarchar](255) NULL,
    [a_t81] [nvarchar](255) NULL,
    [a_t82] [nvarchar](255) NULL,
    [a_t83] [nvarchar](255) NULL,
    [a_t84] [nvarchar](255) NULL,
    [a_t85] [nvarchar](255) NULL,
    [a_t86] [nvarchar](255) NULL,
    [a_t87] [nvarchar](255) NULL,
    [a_t88] [nvarchar](255) NULL,
    [a_t89] [nvarchar](255) NULL,
    [a_t9] [nvarchar](255) NULL,
    [a_t90] [nvarchar](255) NULL,
    [a_t91] [nvarchar](255) NULL,
    [a_t92] [nvarchar](255) NULL,
    [a_t93] [nvarchar](255) NULL,
    [a_t94] [nvarchar](255) NULL,
    [a_t95] [nvarchar](255) NULL,
    [a_t96] [nvarchar](255) NULL,
    [a_t97] [nvarchar](255) NULL,
    [a_t98] [nvarchar](255) NULL,
    [a_t99] [nvarchar](255) NULL,
    [a_tarih] [datetime] NULL,
    [a_tkalan] [float] NULL,
    [a_topode] [float] NULL,
    [a_ttarih] [datetime] NULL,
    [a_user] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_guncel] (
    [a_id] [datetime] NULL,
    [a_ever] [nvarchar](255) NULL,
    [a_firma] [int] NULL,
    [a_key] [nvarchar](255) NULL,
    [a_lkod] [nvarchar](255) NULL,
    [a_mac] [nvarchar](255) NULL,
    [a_tarih] [datetime] NULL,
    [a_user] [int] NULL,
    [a_yver] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_il] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_ulkeid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_ilce] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_bid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_kisayol] (
    [a_sira] [int] NULL,
    [a_menuadi] [nvarchar](255) NULL,
    [a_menuno] [nvarchar](255) NULL,
    [a_user] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_ksmengrp] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_grpadi] [nvarchar](255) NULL,
    [a_grpbaslik] [nvarchar](255) NULL,
    [a_resim] [float] NULL,
    [a_user] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_ksmenoge] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_grpid] [int] NULL,
    [a_ogeadi] [nvarchar](255) NULL,
    [a_ogebaslik] [nvarchar](255) NULL,
    [a_resim] [float] NULL,
    [a_user] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_kul_io] (
    [a_tur] [nvarchar](255) NULL,
    [a_bilgisayar] [nvarchar](255) NULL,
    [a_csaat] [nvarchar](10) NULL,
    [a_ctarih] [datetime] NULL,
    [a_firma] [int] NULL,
    [a_gsaat] [nvarchar](10) NULL,
    [a_gtarih] [datetime] NULL,
    [a_ip] [nvarchar](255) NULL,
    [a_pid] [nvarchar](50) NULL,
    [a_user] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_mahalle] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_ilceid] [int] NULL,
    [a_ilid] [int] NULL,
    [a_subeid] [int] NULL,
    [a_ulkeid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_marka] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_me_alsat] (
    [a_ahizmet] [nvarchar](255) NULL,
    [a_aindirim] [nvarchar](255) NULL,
    [a_amasraf] [nvarchar](255) NULL,
    [a_avade] [nvarchar](255) NULL,
    [a_fid] [int] NULL,
    [a_sabid] [int] NULL,
    [a_shizmet] [nvarchar](255) NULL,
    [a_sindirim] [nvarchar](255) NULL,
    [a_smasraf] [nvarchar](255) NULL,
    [a_svade] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_me_banka] (
    [a_bankakredi] [nvarchar](255) NULL,
    [a_carihesap] [nvarchar](255) NULL,
    [a_fid] [int] NULL,
    [a_hazirdeghes] [nvarchar](255) NULL,
    [a_kesilencek] [nvarchar](255) NULL,
    [a_komisyonhes] [nvarchar](255) NULL,
    [a_sabid] [int] NULL,
    [a_tahsilsenet] [nvarchar](255) NULL,
    [a_takascek] [nvarchar](255) NULL,
    [a_teminatcek] [nvarchar](255) NULL,
    [a_teminatsenet] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_me_bordro] (
    [a_agi] [nvarchar](255) NULL,
    [a_bes] [nvarchar](255) NULL,
    [a_brutucret] [nvarchar](255) NULL,
    [a_damgavergisi] [nvarchar](255) NULL,
    [a_fid] [int] NULL,
    [a_gelvergisi] [nvarchar](255) NULL,
    [a_isszlksigprmisci] [nvarchar](255) NULL,
    [a_isszlksigprmisvrn] [nvarchar](255) NULL,
    [a_isszlksigprmisvrnb] [nvarchar](255) NULL,
    [a_net] [nvarchar](255) NULL,
    [a_sabid] [int] NULL,
    [a_sgkisvindirim] [nvarchar](255) NULL,
    [a_sosguvdesprmisci] [nvarchar](255) NULL,
    [a_sosguvdesprmisvrn] [nvarchar](255) NULL,
    [a_sosguvdesprmisvrnb] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_me_cari] (
    [a_alici] [nvarchar](255) NULL,
    [a_aliciuv] [nvarchar](255) NULL,
    [a_fid] [int] NULL,
    [a_sabid] [int] NULL,
    [a_satici] [nvarchar](255) NULL,
    [a_saticiuv] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_me_ceksenet] (
    [a_borcsenet] [nvarchar](255) NULL,
    [a_eldekicek] [nvarchar](255) NULL,
    [a_eldekisenet] [nvarchar](255) NULL,
    [a_fid] [int] NULL,
    [a_karsiliksizcek] [nvarchar](255) NULL,
    [a_protestomasraf] [nvarchar](255) NULL,
    [a_protestosenet] [nvarchar](255) NULL,
    [a_provmasraf] [nvarchar](255) NULL,
    [a_sabid] [int] NULL,
    [a_tahedlmycek] [nvarchar](255) NULL,
    [a_tahedlmysen] [nvarchar](255) NULL,
    [a_verilencek] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_me_fatura] (
    [a_fid] [int] NULL,
    [a_hkdv1] [float] NULL,
    [a_hkdv1h] [nvarchar](255) NULL,
    [a_hkdv1i] [nvarchar](255) NULL,
    [a_hkdv2] [float] NULL,
    [a_hkdv2h] [nvarchar](255) NULL,
    [a_hkdv2i] [nvarchar](255) NULL,
    [a_hkdv3] [float] NULL,
    [a_hkdv3h] [nvarchar](255) NULL,
    [a_hkdv3i] [nvarchar](255) NULL,
    [a_hkdv4] [float] NULL,
    [a_hkdv4h] [nvarchar](255) NULL,
    [a_hkdv4i] [nvarchar](255) NULL,
    [a_hkdv5] [float] NULL,
    [a_hkdv5h] [nvarchar](255) NULL,
    [a_hkdv5i] [nvarchar](255) NULL,
    [a_hkdvyuv] [nvarchar](255) NULL,
    [a_ikdv1] [float] NULL,
    [a_ikdv1h] [nvarchar](255) NULL,
    [a_ikdv1i] [nvarchar](255) NULL,
    [a_ikdv2] [float] NULL,
    [a_ikdv2h] [nvarchar](255) NULL,
    [a_ikdv2i] [nvarchar](255) NULL,
    [a_ikdv3] [float] NULL,
    [a_ikdv3h] [nvarchar](255) NULL,
    [a_ikdv3i] [nvarchar](255) NULL,
    [a_ikdv4] [float] NULL,
    [a_ikdv4h] [nvarchar](255) NULL,
    [a_ikdv4i] [nvarchar](255) NULL,
    [a_ikdv5] [float] NULL,
    [a_ikdv5h] [nvarchar](255) NULL,
    [a_ikdv5i] [nvarchar](255) NULL,
    [a_ikdvyuv] [nvarchar](255) NULL,
    [a_sabid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_me_giderpus] (
    [a_cari] [nvarchar](255) NULL,
    [a_fid] [int] NULL,
    [a_sabid] [int] NULL,
    [a_stok] [nvarchar](255) NULL,
    [a_stopaj] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_me_kambiyo] (
    [a_fid] [int] NULL,
    [a_kar] [nvarchar](255) NULL,
    [a_sabid] [int] NULL,
    [a_zarar] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_me_kasa] (
    [a_fid] [int] NULL,
    [a_fon] [nvarchar](255) NULL,
    [a_gvhizmet] [nvarchar](255) NULL,
    [a_gvmal] [nvarchar](255) NULL,
    [a_kdv] [nvarchar](255) NULL,
    [a_masrafhizmet] [nvarchar](255) NULL,
    [a_masrafmal] [nvarchar](255) NULL,
    [a_sabid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_me_mustahsil] (
    [a_bagkur] [nvarchar](255) NULL,
    [a_fid] [int] NULL,
    [a_fon] [nvarchar](255) NULL,
    [a_sabid] [int] NULL,
    [a_stopaj] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_me_smm] (
    [a_fid] [int] NULL,
    [a_gyg] [nvarchar](255) NULL,
    [a_ovf] [nvarchar](255) NULL,
    [a_sabid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_me_stokfis] (
    [a_alisiade] [nvarchar](255) NULL,
    [a_alisindirim] [nvarchar](255) NULL,
    [a_fid] [int] NULL,
    [a_fire] [nvarchar](255) NULL,
    [a_mafiyatfarki] [nvarchar](255) NULL,
    [a_msfiyatfarki] [nvarchar](255) NULL,
    [a_sabid] [int] NULL,
    [a_saircikis] [nvarchar](255) NULL,
    [a_sairgiris] [nvarchar](255) NULL,
    [a_sarf] [nvarchar](255) NULL,
    [a_satis] [nvarchar](255) NULL,
    [a_satisiade] [nvarchar](255) NULL,
    [a_satisindirim] [nvarchar](255) NULL,
    [a_ticarimal] [nvarchar](255) NULL,
    [a_uretim] [nvarchar](255) NULL,
    [a_yansitma] [nvarchar](255) NULL,
    [a_ydsatis] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_me_tevotv] (
    [a_alotv] [nvarchar](255) NULL,
    [a_altev] [nvarchar](255) NULL,
    [a_fid] [int] NULL,
    [a_sabid] [int] NULL,
    [a_saotv] [nvarchar](255) NULL,
    [a_satev] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_me_uretim] (
    [a_fid] [int] NULL,
    [a_ilkgider] [nvarchar](255) NULL,
    [a_ilkmadde] [nvarchar](255) NULL,
    [a_mamul] [nvarchar](255) NULL,
    [a_sabid] [int] NULL,
    [a_ymamul] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_model] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_mid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_mpano] (
    [a_alici] [int] NULL,
    [a_gonderen] [int] NULL,
    [a_mesaj] [nvarchar](max) NULL,
    [a_okundu] [int] NULL,
    [a_tarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_muhbilgi] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_alankod] [nvarchar](255) NULL,
    [a_eposta] [nvarchar](255) NULL,
    [a_sicilno] [nvarchar](255) NULL,
    [a_soyadi] [nvarchar](255) NULL,
    [a_tckimlik] [nvarchar](255) NULL,
    [a_telefon] [nvarchar](255) NULL,
    [a_verginosu] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_parametre] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_deger] [nvarchar](max) NULL,
    [a_prmadi] [nvarchar](255) NULL,
    [a_prmid] [nvarchar](50) NULL,
    [a_userid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_peryot] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_myilbas] [datetime] NULL,
    [a_myilson] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_postakodu] (
    [a_id] [int] NULL,
    [a_adres] [nvarchar](max) NULL,
    [a_adres1] [nvarchar](max) NULL,
    [a_adres2] [nvarchar](max) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_sehir] [nvarchar](255) NULL,
    [a_ulke] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_raserver] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_dataname] [nvarchar](255) NULL,
    [a_fadres] [nvarchar](max) NULL,
    [a_fpass] [nvarchar](255) NULL,
    [a_fport] [nvarchar](255) NULL,
    [a_fuser] [nvarchar](255) NULL,
    [a_ip] [nvarchar](255) NULL,
    [a_pas] [nvarchar](255) NULL,
    [a_rapyol] [nvarchar](max) NULL,
    [a_user] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_sehir] (
    [a_adi] [nvarchar](255) NULL,
    [a_ulke] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_sevk_statu] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_sip_altur] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_smsgon] (
    [a_adi] [nvarchar](255) NULL,
    [a_gsm] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_kulid] [int] NULL,
    [a_ozelgun] [nvarchar](255) NULL,
    [a_tarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_tabsira] (
    [a_id] [int] NULL,
    [a_form] [nvarchar](255) NULL,
    [a_tabadi] [nvarchar](255) NULL,
    [a_yeni] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_tarfil] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_deger1] [nvarchar](255) NULL,
    [a_deger2] [nvarchar](255) NULL,
    [a_fonks1] [nvarchar](255) NULL,
    [a_fonks2] [nvarchar](255) NULL,
    [a_formadi] [nvarchar](255) NULL,
    [a_projeadi] [nvarchar](255) NULL,
    [a_sabit1] [float] NULL,
    [a_sabit2] [float] NULL,
    [a_user] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_tasarim] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_turid1] [nvarchar](255) NULL,
    [a_turid2] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_ulke] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_urun] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_alan1] [nvarchar](255) NULL,
    [a_alan2] [nvarchar](255) NULL,
    [a_alan3] [nvarchar](255) NULL,
    [a_alan4] [nvarchar](255) NULL,
    [a_bayiiskor] [float] NULL,
    [a_birim] [nvarchar](255) NULL,
    [a_boy] [float] NULL,
    [a_desi] [float] NULL,
    [a_en] [float] NULL,
    [a_fiyat1] [float] NULL,
    [a_fiyat2] [float] NULL,
    [a_fiyat3] [float] NULL,
    [a_fiyat4] [float] NULL,
    [a_fiyat5] [float] NULL,
    [a_fiyat6] [float] NULL,
    [a_grup1] [nvarchar](255) NULL,
    [a_grup2] [nvarchar](255) NULL,
    [a_grup3] [nvarchar](255) NULL,
    [a_grup4] [nvarchar](255) NULL,
    [a_hizli] [float] NULL,
    [a_icid] [int] NULL,
    [a_iskor] [float] NULL,
    [a_kargo] [float] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_marka] [nvarchar](255) NULL,
    [a_model] [nvarchar](255) NULL,
    [a_not1] [nvarchar](255) NULL,
    [a_not2] [nvarchar](255) NULL,
    [a_pfiyat] [float] NULL,
    [a_sakdvor] [float] NULL,
    [a_stokkontrol] [nvarchar](255) NULL,
    [a_stokmik] [float] NULL,
    [a_tsetid] [int] NULL,
    [a_ucuz] [nvarchar](255) NULL,
    [a_vresim] [nvarchar](max) NULL,
    [a_web] [nvarchar](255) NULL,
    [a_yayin] [nvarchar](255) NULL,
    [a_yayinevi] [nvarchar](255) NULL,
    [a_yazar] [nvarchar](255) NULL,
    [a_yeni] [nvarchar](255) NULL,
    [a_yukseklik] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_user] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_afbno] [int] NULL,
    [a_afbseri] [nvarchar](255) NULL,
    [a_aifbseri] [nvarchar](255) NULL,
    [a_aiffbno] [int] NULL,
    [a_akpas] [nvarchar](255) NULL,
    [a_bankaid] [int] NULL,
    [a_bbkod] [nvarchar](255) NULL,
    [a_cduzelt] [nvarchar](255) NULL,
    [a_cekler] [nvarchar](255) NULL,
    [a_csiler] [nvarchar](255) NULL,
    [a_depoid] [int] NULL,
    [a_ffiyat] [nvarchar](255) NULL,
    [a_firma_id] [int] NULL,
    [a_fisk] [nvarchar](255) NULL,
    [a_fkdv] [nvarchar](255) NULL,
    [a_frmdiz] [nvarchar](255) NULL,
    [a_grpid] [int] NULL,
    [a_ifiyat] [nvarchar](255) NULL,
    [a_iisk] [nvarchar](255) NULL,
    [a_ikdv] [nvarchar](255) NULL,
    [a_kasaid] [int] NULL,
    [a_kod] [nvarchar](50) NULL,
    [a_onay] [nvarchar](255) NULL,
    [a_otoyedek] [nvarchar](255) NULL,
    [a_perid] [int] NULL,
    [a_prnbas] [nvarchar](255) NULL,
    [a_prnson] [nvarchar](255) NULL,
    [a_rip] [nvarchar](255) NULL,
    [a_sduzelt] [nvarchar](255) NULL,
    [a_sekler] [nvarchar](255) NULL,
    [a_sfbno] [int] NULL,
    [a_sfbseri] [nvarchar](255) NULL,
    [a_sfiyon] [float] NULL,
    [a_sibno] [int] NULL,
    [a_sibseri] [nvarchar](255) NULL,
    [a_sifre] [nvarchar](50) NULL,
    [a_silme] [nvarchar](255) NULL,
    [a_sipbno] [int] NULL,
    [a_sipseri] [nvarchar](255) NULL,
    [a_ssiler] [nvarchar](255) NULL,
    [a_sube_id] [int] NULL,
    [a_tebno] [int] NULL,
    [a_tebseri] [nvarchar](255) NULL,
    [a_tipi] [nvarchar](255) NULL,
    [a_uyar] [nvarchar](255) NULL,
    [a_yedekfiyat] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_user_grp] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_user_grptur] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_user_mail] (
    [a_caption] [nvarchar](255) NULL,
    [a_eposta] [nvarchar](255) NULL,
    [a_smtpprt] [nvarchar](255) NULL,
    [a_smtpuri] [nvarchar](255) NULL,
    [a_userid] [int] NULL,
    [a_username] [nvarchar](255) NULL,
    [a_userpass] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_user_not] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_firma] [int] NULL,
    [a_not] [nvarchar](max) NULL,
    [a_tarih] [datetime] NULL,
    [a_tid] [int] NULL,
    [a_userid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_userfrm] (
    [a_afbno] [int] NULL,
    [a_afbseri] [nvarchar](255) NULL,
    [a_aifbseri] [nvarchar](255) NULL,
    [a_aiffbno] [int] NULL,
    [a_bankaid] [int] NULL,
    [a_bbkod] [nvarchar](255) NULL,
    [a_cduzelt] [nvarchar](255) NULL,
    [a_cekler] [nvarchar](255) NULL,
    [a_csiler] [nvarchar](255) NULL,
    [a_degbank] [nvarchar](255) NULL,
    [a_degdepo] [nvarchar](255) NULL,
    [a_degdevir] [nvarchar](255) NULL,
    [a_degkasa] [nvarchar](255) NULL,
    [a_degsube] [nvarchar](255) NULL,
    [a_degtari] [nvarchar](255) NULL,
    [a_depoid] [int] NULL,
    [a_ffiyat] [nvarchar](255) NULL,
    [a_firma] [int] NULL,
    [a_fisk] [nvarchar](255) NULL,
    [a_fkdv] [nvarchar](255) NULL,
    [a_frmdiz] [nvarchar](255) NULL,
    [a_ifiyat] [nvarchar](255) NULL,
    [a_iisk] [nvarchar](255) NULL,
    [a_ikdv] [nvarchar](255) NULL,
    [a_kasaid] [int] NULL,
    [a_onay] [nvarchar](255) NULL,
    [a_onaylar] [nvarchar](255) NULL,
    [a_otoyedek] [nvarchar](255) NULL,
    [a_perid] [int] NULL,
    [a_prnbas] [nvarchar](255) NULL,
    [a_prnson] [nvarchar](255) NULL,
    [a_sduzelt] [nvarchar](255) NULL,
    [a_sekler] [nvarchar](255) NULL,
    [a_sfbno] [int] NULL,
    [a_sfbseri] [nvarchar](255) NULL,
    [a_sfisbno] [nvarchar](255) NULL,
    [a_sfisseri] [nvarchar](255) NULL,
    [a_sfiyon] [float] NULL,
    [a_sibno] [int] NULL,
    [a_sibseri] [nvarchar](255) NULL,
    [a_silme] [nvarchar](255) NULL,
    [a_sipbno] [int] NULL,
    [a_sipseri] [nvarchar](255) NULL,
    [a_ssiler] [nvarchar](255) NULL,
    [a_sube_id] [int] NULL,
    [a_tebno] [int] NULL,
    [a_tebseri] [nvarchar](255) NULL,
    [a_userid] [int] NULL,
    [a_uyar] [nvarchar](255) NULL,
    [a_yedekfiyat] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_userfy] (
    [a_firma] [int] NULL,
    [a_userid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_xgrid_col_set] (
    [a_dgvname] [nvarchar](255) NULL,
    [a_form] [nvarchar](255) NULL,
    [a_proje] [nvarchar](255) NULL,
    [a_userid] [int] NULL,
    [a_veri] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_xgrid_col_set_det] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_caption] [nvarchar](255) NULL,
    [a_data] [nvarchar](255) NULL,
    [a_masid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_xgrid_col_set_mas] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_dgvname] [nvarchar](255) NULL,
    [a_form] [nvarchar](255) NULL,
    [a_proje] [nvarchar](255) NULL,
    [a_userid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_yayin] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_yazar] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_yedekinfo] (
    [a_tarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_yetki] (
    [a_menuadi] [nvarchar](255) NULL,
    [a_menukod] [nvarchar](255) NULL,
    [a_name] [nvarchar](255) NULL,
    [a_userid] [int] NULL,
    [a_yetki] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_yetki_cari] (
    [a_firmaid] [int] NULL,
    [a_name] [nvarchar](255) NULL,
    [a_tabkod] [nvarchar](255) NULL,
    [a_userid] [int] NULL,
    [a_yetki] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_yetki_stok] (
    [a_firmaid] [int] NULL,
    [a_name] [nvarchar](255) NULL,
    [a_tabkod] [nvarchar](255) NULL,
    [a_userid] [int] NULL,
    [a_yetki] [nvarchar](255) NULL
);
GO

-- seed ---------------------------------------------------------------------------------------
INSERT INTO [dbo].[tbl_user] ([a_id], [a_kod], [a_adi], [a_sifre], [a_depoid], [a_kasaid], [a_bankaid], [a_grpid],
    [a_perid], [a_sube_id], [a_firma_id], [a_sfiyon], [a_onay], [a_uyar], [a_silme], [a_iisk], [a_ikdv], [a_ifiyat],
    [a_fisk], [a_fkdv], [a_ffiyat], [a_sekler], [a_sduzelt], [a_ssiler], [a_cekler], [a_cduzelt], [a_csiler],
    [a_otoyedek], [a_yedekfiyat], [a_akpas])
VALUES (1, N'ADMIN', N'Sistem Yöneticisi', N'1234', 1, 1, 0, 0, 0, 1, 1, 0, N'Evet', N'Evet', N'Evet', N'Evet', N'Evet',
    N'Evet', N'Evet', N'Evet', N'Evet', N'Evet', N'Evet', N'Evet', N'Evet', N'Evet', N'Evet', N'Hayır', N'Hayır', 1);
GO
INSERT INTO [dbo].[tbl_firma] ([a_id], [a_kod], [a_adi], [a_peryot], [a_bloke], [a_efatura])
VALUES (1, N'001', N'ÖRNEK FİRMA', 1, 0, 0);
GO
INSERT INTO [dbo].[tbl_peryot] ([a_id], [a_sira], [a_adi], [a_myilbas], [a_myilson])
VALUES (1, 1, N'2026', '20260101', '20261231');
GO
INSERT INTO [dbo].[tbl_userfy] ([a_userid], [a_firma]) VALUES (1, 1);
GO
INSERT INTO [dbo].[tbl_userfrm] ([a_userid], [a_firma], [a_depoid], [a_kasaid], [a_bankaid], [a_perid], [a_sube_id],
    [a_sfiyon], [a_onay], [a_onaylar], [a_uyar], [a_silme], [a_iisk], [a_ikdv], [a_ifiyat], [a_fisk], [a_fkdv],
    [a_ffiyat], [a_sekler], [a_sduzelt], [a_ssiler], [a_cekler], [a_cduzelt], [a_csiler], [a_otoyedek], [a_yedekfiyat])
VALUES (1, 1, 1, 1, 0, 0, 1, 0, N'Evet', N'Evet', N'Evet', N'Evet', N'Evet', N'Evet', N'Evet', N'Evet', N'Evet',
    N'Evet', N'Evet', N'Evet', N'Evet', N'Evet', N'Evet', N'Evet', N'Hayır', N'Hayır');
GO
INSERT INTO [dbo].[tbl_parametre] ([a_userid], [a_prmid], [a_prmadi], [a_deger]) VALUES (-1, N'121', N'Rapor Yolu', N'Raporlar\');
GO
INSERT INTO [dbo].[tbl_sevk_statu] ([a_id], [a_adi]) VALUES (0, N'Bekliyor');
GO
-- The local currency is id 0: the program writes a_did 0 for a TL movement and reads the TL code as currency 0.
SET IDENTITY_INSERT [dbo].[tbl_doviz] ON;
INSERT INTO [dbo].[tbl_doviz] ([a_id], [a_tur], [a_kod], [a_adi], [a_bloke]) VALUES (0, 0, N'TL', N'Türk Lirası', 0), (1, 0, N'USD', N'Amerikan Doları', 0), (2, 0, N'EUR', N'Euro', 0);
SET IDENTITY_INSERT [dbo].[tbl_doviz] OFF;
GO
-- The search fields of the stock and customer look-ups, as the default buttons of A_STOK_BUL and A_CARI_BUL write them.
INSERT INTO [dbo].[tbl_arasira] ([a_modul], [a_baslik], [a_sira]) VALUES
(N'STOK', N'Adı', 1), (N'STOK', N'Kodu', 2), (N'STOK', N'Yazar', 3), (N'STOK', N'Yayın Evi', 4),
(N'STOK', N'Alternatif Adı', 5), (N'STOK', N'Türü', 6), (N'STOK', N'Barkod', 7), (N'STOK', N'Özel Kod', 8),
(N'STOK', N'Grup1', 9), (N'STOK', N'Grup2', 10), (N'STOK', N'Grup3', 11), (N'STOK', N'Grup4', 12),
(N'STOK', N'Grup5', 13), (N'STOK', N'Grup6', 14), (N'STOK', N'Raf Yeri', 15), (N'STOK', N'Kombine', 16),
(N'CARI', N'Kodu', 1), (N'CARI', N'Adı', 2), (N'CARI', N'Barkodu', 3), (N'CARI', N'Cep Telefonu', 4),
(N'CARI', N'Alternatif Adı', 5), (N'CARI', N'Şehir', 6), (N'CARI', N'İlgili', 7), (N'CARI', N'Ünvan(1)', 8),
(N'CARI', N'Ünvan(2)', 9), (N'CARI', N'Vergi Nosu', 10), (N'CARI', N'Vergi Dairesi', 11), (N'CARI', N'Özel Grup (1)', 12),
(N'CARI', N'Özel Grup (2)', 13), (N'CARI', N'Özel Grup (3)', 14), (N'CARI', N'Özel Grup (4)', 15);
GO
INSERT INTO [dbo].[tbl_yetki] ([a_userid], [a_name], [a_yetki]) VALUES
(1, N'MenuItem1', N'E'),
(1, N'MenuItem2', N'E'),
(1, N'MenuItem3', N'E'),
(1, N'MenuItem4', N'E'),
(1, N'MenuItem5', N'E'),
(1, N'MenuItem6', N'E'),
(1, N'MenuItem7', N'E'),
(1, N'MenuItem8', N'E'),
(1, N'MenuItem9', N'E'),
(1, N'MenuItem10', N'E'),
(1, N'MenuItem11', N'E'),
(1, N'MenuItem12', N'E'),
(1, N'MenuItem13', N'E'),
(1, N'MenuItem14', N'E'),
(1, N'MenuItem15', N'E'),
(1, N'MenuItem16', N'E'),
(1, N'MenuItem17', N'E'),
(1, N'MenuItem18', N'E'),
(1, N'MenuItem19', N'E'),
(1, N'MenuItem20', N'E'),
(1, N'MenuItem21', N'E'),
(1, N'MenuItem22', N'E'),
(1, N'MenuItem23', N'E'),
(1, N'MenuItem24', N'E'),
(1, N'MenuItem25', N'E'),
(1, N'MenuItem26', N'E'),
(1, N'MenuItem27', N'E'),
(1, N'MenuItem28', N'E'),
(1, N'MenuItem29', N'E'),
(1, N'MenuItem30', N'E'),
(1, N'MenuItem31', N'E'),
(1, N'MenuItem32', N'E'),
(1, N'MenuItem33', N'E'),
(1, N'MenuItem34', N'E'),
(1, N'MenuItem35', N'E'),
(1, N'MenuItem36', N'E'),
(1, N'MenuItem37', N'E'),
(1, N'MenuItem38', N'E'),
(1, N'MenuItem39', N'E'),
(1, N'MenuItem40', N'E'),
(1, N'MenuItem41', N'E'),
(1, N'MenuItem42', N'E'),
(1, N'MenuItem43', N'E'),
(1, N'MenuItem44', N'E'),
(1, N'MenuItem45', N'E'),
(1, N'MenuItem46', N'E'),
(1, N'MenuItem47', N'E'),
(1, N'MenuItem48', N'E'),
(1, N'MenuItem49', N'E'),
(1, N'MenuItem50', N'E'),
(1, N'MenuItem51', N'E'),
(1, N'MenuItem52', N'E'),
(1, N'MenuItem53', N'E'),
(1, N'MenuItem54', N'E'),
(1, N'MenuItem55', N'E'),
(1, N'MenuItem56', N'E'),
(1, N'MenuItem57', N'E'),
(1, N'MenuItem58', N'E'),
(1, N'MenuItem59', N'E'),
(1, N'MenuItem60', N'E'),
(1, N'MenuItem61', N'E'),
(1, N'MenuItem62', N'E'),
(1, N'MenuItem63', N'E'),
(1, N'MenuItem64', N'E'),
(1, N'MenuItem65', N'E'),
(1, N'MenuItem66', N'E'),
(1, N'MenuItem67', N'E'),
(1, N'MenuItem68', N'E'),
(1, N'MenuItem69', N'E'),
(1, N'MenuItem70', N'E'),
(1, N'MenuItem71', N'E'),
(1, N'MenuItem72', N'E'),
(1, N'MenuItem73', N'E'),
(1, N'MenuItem74', N'E'),
(1, N'MenuItem75', N'E'),
(1, N'MenuItem76', N'E'),
(1, N'MenuItem77', N'E'),
(1, N'MenuItem78', N'E'),
(1, N'MenuItem79', N'E'),
(1, N'MenuItem80', N'E'),
(1, N'MenuItem81', N'E'),
(1, N'MenuItem82', N'E'),
(1, N'MenuItem83', N'E'),
(1, N'MenuItem84', N'E'),
(1, N'MenuItem85', N'E'),
(1, N'MenuItem86', N'E'),
(1, N'MenuItem87', N'E'),
(1, N'MenuItem88', N'E'),
(1, N'MenuItem89', N'E'),
(1, N'MenuItem90', N'E'),
(1, N'MenuItem91', N'E'),
(1, N'MenuItem92', N'E'),
(1, N'MenuItem93', N'E'),
(1, N'MenuItem94', N'E'),
(1, N'MenuItem95', N'E'),
(1, N'MenuItem96', N'E'),
(1, N'MenuItem97', N'E'),
(1, N'MenuItem98', N'E'),
(1, N'MenuItem100', N'E'),
(1, N'MenuItem101', N'E'),
(1, N'MenuItem102', N'E'),
(1, N'MenuItem103', N'E'),
(1, N'MenuItem104', N'E'),
(1, N'MenuItem105', N'E'),
(1, N'MenuItem107', N'E'),
(1, N'MenuItem108', N'E'),
(1, N'MenuItem110', N'E'),
(1, N'MenuItem111', N'E'),
(1, N'MenuItem112', N'E'),
(1, N'MenuItem113', N'E'),
(1, N'MenuItem114', N'E'),
(1, N'MenuItem115', N'E'),
(1, N'MenuItem116', N'E'),
(1, N'MenuItem117', N'E'),
(1, N'MenuItem118', N'E'),
(1, N'MenuItem119', N'E'),
(1, N'MenuItem120', N'E'),
(1, N'MenuItem121', N'E'),
(1, N'MenuItem122', N'E'),
(1, N'MenuItem123', N'E'),
(1, N'MenuItem124', N'E'),
(1, N'MenuItem125', N'E'),
(1, N'MenuItem126', N'E'),
(1, N'MenuItem127', N'E'),
(1, N'MenuItem128', N'E'),
(1, N'MenuItem129', N'E'),
(1, N'MenuItem130', N'E'),
(1, N'MenuItem131', N'E'),
(1, N'MenuItem132', N'E'),
(1, N'MenuItem133', N'E'),
(1, N'MenuItem134', N'E'),
(1, N'MenuItem135', N'E'),
(1, N'MenuItem136', N'E'),
(1, N'MenuItem137', N'E'),
(1, N'MenuItem138', N'E'),
(1, N'MenuItem139', N'E'),
(1, N'MenuItem140', N'E'),
(1, N'MenuItem141', N'E'),
(1, N'MenuItem142', N'E'),
(1, N'MenuItem143', N'E'),
(1, N'MenuItem144', N'E'),
(1, N'MenuItem145', N'E'),
(1, N'MenuItem146', N'E'),
(1, N'MenuItem147', N'E'),
(1, N'MenuItem148', N'E'),
(1, N'MenuItem149', N'E'),
(1, N'MenuItem150', N'E'),
(1, N'MenuItem151', N'E'),
(1, N'MenuItem152', N'E'),
(1, N'MenuItem157', N'E'),
(1, N'MenuItem158', N'E'),
(1, N'MenuItem159', N'E'),
(1, N'MenuItem160', N'E'),
(1, N'MenuItem161', N'E'),
(1, N'MenuItem162', N'E'),
(1, N'MenuItem163', N'E'),
(1, N'MenuItem164', N'E'),
(1, N'MenuItem165', N'E'),
(1, N'MenuItem166', N'E'),
(1, N'MenuItem167', N'E'),
(1, N'MenuItem168', N'E'),
(1, N'MenuItem169', N'E'),
(1, N'MenuItem170', N'E'),
(1, N'MenuItem171', N'E'),
(1, N'MenuItem172', N'E'),
(1, N'MenuItem173', N'E'),
(1, N'MenuItem174', N'E'),
(1, N'MenuItem175', N'E'),
(1, N'MenuItem176', N'E'),
(1, N'MenuItem177', N'E'),
(1, N'MenuItem178', N'E'),
(1, N'MenuItem179', N'E'),
(1, N'MenuItem180', N'E'),
(1, N'MenuItem181', N'E'),
(1, N'MenuItem182', N'E'),
(1, N'MenuItem183', N'E'),
(1, N'MenuItem184', N'E'),
(1, N'MenuItem185', N'E'),
(1, N'MenuItem186', N'E'),
(1, N'MenuItem187', N'E'),
(1, N'MenuItem188', N'E'),
(1, N'MenuItem189', N'E'),
(1, N'MenuItem190', N'E'),
(1, N'MenuItem191', N'E'),
(1, N'MenuItem192', N'E'),
(1, N'MenuItem193', N'E'),
(1, N'MenuItem194', N'E'),
(1, N'MenuItem195', N'E'),
(1, N'MenuItem196', N'E'),
(1, N'MenuItem200', N'E'),
(1, N'MenuItem201', N'E'),
(1, N'MenuItem202', N'E'),
(1, N'MenuItem203', N'E'),
(1, N'MenuItem204', N'E'),
(1, N'MenuItem205', N'E'),
(1, N'MenuItem206', N'E'),
(1, N'MenuItem207', N'E'),
(1, N'MenuItem208', N'E'),
(1, N'MenuItem209', N'E'),
(1, N'MenuItem210', N'E'),
(1, N'MenuItem211', N'E'),
(1, N'MenuItem212', N'E'),
(1, N'MenuItem213', N'E'),
(1, N'MenuItem216', N'E'),
(1, N'MenuItem217', N'E'),
(1, N'MenuItem218', N'E'),
(1, N'MenuItem219', N'E'),
(1, N'MenuItem220', N'E'),
(1, N'MenuItem221', N'E'),
(1, N'MenuItem222', N'E'),
(1, N'MenuItem223', N'E'),
(1, N'MenuItem224', N'E'),
(1, N'MenuItem225', N'E'),
(1, N'MenuItem226', N'E'),
(1, N'MenuItem227', N'E'),
(1, N'MenuItem228', N'E'),
(1, N'MenuItem229', N'E'),
(1, N'MenuItem230', N'E'),
(1, N'MenuItem231', N'E'),
(1, N'MenuItem232', N'E'),
(1, N'MenuItem233', N'E'),
(1, N'MenuItem234', N'E'),
(1, N'MenuItem235', N'E'),
(1, N'MenuItem236', N'E'),
(1, N'MenuItem237', N'E'),
(1, N'MenuItem238', N'E'),
(1, N'MenuItem239', N'E'),
(1, N'MenuItem240', N'E'),
(1, N'MenuItem241', N'E'),
(1, N'MenuItem242', N'E'),
(1, N'MenuItem243', N'E'),
(1, N'MenuItem244', N'E'),
(1, N'MenuItem245', N'E'),
(1, N'MenuItem246', N'E'),
(1, N'MenuItem247', N'E'),
(1, N'MenuItem248', N'E'),
(1, N'MenuItem249', N'E'),
(1, N'MenuItem250', N'E'),
(1, N'MenuItem251', N'E'),
(1, N'MenuItem252', N'E'),
(1, N'MenuItem253', N'E'),
(1, N'MenuItem254', N'E'),
(1, N'MenuItem255', N'E'),
(1, N'MenuItem256', N'E'),
(1, N'MenuItem257', N'E'),
(1, N'MenuItem258', N'E'),
(1, N'MenuItem259', N'E'),
(1, N'MenuItem260', N'E'),
(1, N'MenuItem261', N'E'),
(1, N'MenuItem262', N'E'),
(1, N'MenuItem263', N'E'),
(1, N'MenuItem264', N'E'),
(1, N'MenuItem265', N'E'),
(1, N'MenuItem266', N'E'),
(1, N'MenuItem267', N'E'),
(1, N'MenuItem268', N'E'),
(1, N'MenuItem269', N'E'),
(1, N'MenuItem270', N'E'),
(1, N'MenuItem271', N'E'),
(1, N'MenuItem300', N'E'),
(1, N'MenuItem301', N'E'),
(1, N'MenuItem302', N'E'),
(1, N'MenuItem303', N'E'),
(1, N'MenuItem304', N'E'),
(1, N'MenuItem305', N'E'),
(1, N'MenuItem306', N'E'),
(1, N'MenuItem307', N'E'),
(1, N'MenuItem308', N'E'),
(1, N'MenuItem309', N'E'),
(1, N'MenuItem310', N'E'),
(1, N'MenuItem311', N'E'),
(1, N'MenuItem312', N'E'),
(1, N'MenuItem313', N'E'),
(1, N'MenuItem314', N'E'),
(1, N'MenuItem315', N'E'),
(1, N'MenuItem316', N'E'),
(1, N'MenuItem317', N'E'),
(1, N'MenuItem318', N'E'),
(1, N'MenuItem319', N'E'),
(1, N'MenuItem320', N'E'),
(1, N'MenuItem321', N'E'),
(1, N'MenuItem322', N'E'),
(1, N'MenuItem323', N'E'),
(1, N'MenuItem324', N'E'),
(1, N'MenuItem325', N'E'),
(1, N'MenuItem329', N'E'),
(1, N'MenuItem330', N'E'),
(1, N'MenuItem331', N'E'),
(1, N'MenuItem332', N'E'),
(1, N'MenuItem333', N'E'),
(1, N'MenuItem334', N'E'),
(1, N'MenuItem335', N'E'),
(1, N'MenuItem336', N'E'),
(1, N'MenuItem337', N'E'),
(1, N'MenuItem338', N'E'),
(1, N'MenuItem339', N'E'),
(1, N'MenuItem340', N'E'),
(1, N'MenuItem341', N'E'),
(1, N'MenuItem342', N'E'),
(1, N'MenuItem350', N'E'),
(1, N'MenuItem351', N'E'),
(1, N'MenuItem352', N'E'),
(1, N'MenuItem353', N'E'),
(1, N'MenuItem354', N'E'),
(1, N'MenuItem356', N'E'),
(1, N'MenuItem357', N'E'),
(1, N'MenuItem358', N'E'),
(1, N'MenuItem359', N'E'),
(1, N'MenuItem360', N'E'),
(1, N'MenuItem361', N'E'),
(1, N'MenuItem362', N'E'),
(1, N'MenuItem363', N'E'),
(1, N'MenuItem364', N'E'),
(1, N'MenuItem366', N'E'),
(1, N'MenuItem368', N'E'),
(1, N'MenuItem369', N'E');
GO
INSERT INTO [dbo].[tbl_gay] ([a_id], [a_ad]) VALUES (1, N'Ocak'), (2, N'Şubat'), (3, N'Mart'), (4, N'Nisan'), (5, N'Mayıs'), (6, N'Haziran'), (7, N'Temmuz'), (8, N'Ağustos'), (9, N'Eylül'), (10, N'Ekim'), (11, N'Kasım'), (12, N'Aralık');
GO

-- ===== Stored procedures =====

-- KalemDegerGuncelle: works one document line's values out again after its quantity or unit price was set, by the rules the
-- document forms apply to a line (Belge_Ortak.Fatura_Kalem_Hesapla, prices without VAT): gross = quantity x unit price
-- (a_indirim, a fixed discount, becomes the a_isk percentage), line discounts a_isk then a_isk1..a_isk5 each on what is left,
-- the general discount a_gsisko on the rest, ÖTV and ÖİV (slip lines only) on the discounted net, VAT on the net with ÖTV and
-- ÖİV, a_tutar = gross + ÖTV + ÖİV + VAT - discounts, each amount rounded to 2 places. The line is @BSIRA of document
-- (@BTUR, @BID) of firm @TFRM (tbl_001_): an order's line in sipdet, a waybill's or an invoice's in stkcdet, of the firm's
-- periods (tbl_peryot).
-- @a_brmfiy, when given, is the new unit price.
CREATE PROCEDURE KalemDegerGuncelle
    @TFRM nvarchar(50),
    @BTUR int,
    @BID int,
    @BSIRA int,
    @a_brmfiy float = NULL
AS
DECLARE @TABLOLAR TABLE (sira int, ad nvarchar(128))
INSERT INTO @TABLOLAR (sira, ad)
SELECT ROW_NUMBER() OVER (ORDER BY name), name FROM sysobjects
 WHERE xtype = 'U' AND name IN (SELECT @TFRM + RIGHT('0' + CAST(a_sira AS varchar(10)), 2) + x.t
                                   FROM tbl_peryot, (SELECT '_sipdet' AS t UNION ALL SELECT '_stkcdet') x
                                  WHERE a_id = CAST(SUBSTRING(@TFRM, 5, 3) AS int))
DECLARE @X int = 1, @N int = (SELECT COUNT(*) FROM @TABLOLAR)
DECLARE @TABLO nvarchar(128), @SART nvarchar(400), @SIP bit, @VAR int
DECLARE @MIK float, @FIY float, @CRP float, @KUR float, @INDIRIM float, @KDVOR float, @OTVOR float, @OIVOR float, @GISKOR float
DECLARE @ISKOR float, @ISK1 float, @ISK2 float, @ISK3 float, @ISK4 float, @ISK5 float
DECLARE @TOPTUT float, @ARATOP float, @ISKTUT float, @ARA float, @GISKTUT float, @OTVTUT float, @OIVTUT float, @KDVTUT float, @MALTUT float
WHILE @X <= @N
BEGIN
    SELECT @TABLO = ad FROM @TABLOLAR WHERE sira = @X
    SET @SIP = CASE WHEN @TABLO LIKE '%sipdet' THEN 1 ELSE 0 END
    SET @SART = ' WHERE a_sira = @S AND ' + CASE WHEN @SIP = 1 THEN 'a_tur = @T AND a_id = @I'
                                               ELSE '((a_fattur = @T AND a_fatid = @I) OR (a_tur = @T AND a_id = @I))' END
    SET @VAR = 0
    EXEC sp_executesql N'SELECT @V = COUNT(*) FROM ' + @TABLO + @SART, N'@V int OUTPUT, @T int, @I int, @S int',
         @V = @VAR OUTPUT, @T = @BTUR, @I = @BID, @S = @BSIRA
    IF @VAR > 0
    BEGIN
        IF @a_brmfiy IS NOT NULL
            EXEC sp_executesql N'UPDATE ' + @TABLO + ' SET a_brmfiy = @F' + @SART, N'@F float, @T int, @I int, @S int',
                 @F = @a_brmfiy, @T = @BTUR, @I = @BID, @S = @BSIRA
        EXEC sp_executesql N'SELECT @MIK = ISNULL(a_mik, 0), @FIY = ISNULL(a_brmfiy, 0), @CRP = ISNULL(NULLIF(a_sbrmcrp, 0), 1),
                 @KUR = ISNULL(NULLIF(a_dkur, 0), 1), @INDIRIM = ISNULL(a_indirim, 0), @KDVOR = ISNULL(a_kdv, 0), @GISKOR = ISNULL(a_gsisko, 0),
                 @ISKOR = ISNULL(a_isk, 0), @ISK1 = ISNULL(a_isk1, 0), @ISK2 = ISNULL(a_isk2, 0), @ISK3 = ISNULL(a_isk3, 0),
                 @ISK4 = ISNULL(a_isk4, 0), @ISK5 = ISNULL(a_isk5, 0)' +
                 CASE WHEN @SIP = 1 THEN ', @OTVOR = 0, @OIVOR = 0' ELSE ', @OTVOR = ISNULL(a_otv, 0), @OIVOR = ISNULL(a_oivy, 0)' END +
                 ' FROM ' + @TABLO + @SART,
             N'@MIK float OUTPUT, @FIY float OUTPUT, @CRP float OUTPUT, @KUR float OUTPUT, @INDIRIM float OUTPUT, @KDVOR float OUTPUT,
               @GISKOR float OUTPUT, @ISKOR float OUTPUT, @ISK1 float OUTPUT, @ISK2 float OUTPUT, @ISK3 float OUTPUT, @ISK4 float OUTPUT,
               @ISK5 float OUTPUT, @OTVOR float OUTPUT, @OIVOR float OUTPUT, @T int, @I int, @S int',
             @MIK = @MIK OUTPUT, @FIY = @FIY OUTPUT, @CRP = @CRP OUTPUT, @KUR = @KUR OUTPUT, @INDIRIM = @INDIRIM OUTPUT,
             @KDVOR = @KDVOR OUTPUT, @GISKOR = @GISKOR OUTPUT, @ISKOR = @ISKOR OUTPUT, @ISK1 = @ISK1 OUTPUT, @ISK2 = @ISK2 OUTPUT,
             @ISK3 = @ISK3 OUTPUT, @ISK4 = @ISK4 OUTPUT, @ISK5 = @ISK5 OUTPUT, @OTVOR = @OTVOR OUTPUT, @OIVOR = @OIVOR OUTPUT,
             @T = @BTUR, @I = @BID, @S = @BSIRA
        SET @ARATOP = @MIK * @FIY
        SET @TOPTUT = ROUND(@ARATOP, 2)
        IF @INDIRIM <> 0 AND @TOPTUT <> 0
        BEGIN
            SET @ISKOR = @INDIRIM / (@TOPTUT / 100.0)
            SET @INDIRIM = 0
        END
        SET @ISKTUT = ROUND(@TOPTUT / 100.0 * @ISKOR, 2)
        SET @ARA = @TOPTUT - @ISKTUT
        SET @ISKTUT = ROUND(@ISKTUT + @ARA / 100.0 * @ISK1, 2)
        SET @ARA = @TOPTUT - @ISKTUT
        SET @ISKTUT = ROUND(@ISKTUT + @ARA / 100.0 * @ISK2, 2)
        SET @ARA = @TOPTUT - @ISKTUT
        SET @ISKTUT = ROUND(@ISKTUT + @ARA / 100.0 * @ISK3, 2)
        SET @ARA = @TOPTUT - @ISKTUT
        SET @ISKTUT = ROUND(@ISKTUT + @ARA / 100.0 * @ISK4, 2)
        SET @ARA = @TOPTUT - @ISKTUT
        SET @ISKTUT = ROUND(@ISKTUT + @ARA / 100.0 * @ISK5, 2)
        SET @ARA = @TOPTUT - @ISKTUT
        SET @GISKTUT = ROUND(@ARA / 100.0 * @GISKOR, 2)
        SET @ARA = @TOPTUT - (@ISKTUT + @GISKTUT)
        SET @OTVTUT = ROUND(@ARA / 100.0 * @OTVOR, 2)
        SET @OIVTUT = ROUND(@ARA / 100.0 * @OIVOR, 2)
        SET @TOPTUT = @TOPTUT + @OTVTUT
        SET @ARATOP = @ARATOP + @OTVTUT + @OIVTUT
        SET @KDVTUT = ROUND((@ARATOP - (@ISKTUT + @GISKTUT)) / 100.0 * @KDVOR, 2)
        SET @MALTUT = @TOPTUT + @OIVTUT + @KDVTUT - (@ISKTUT + @GISKTUT)
        EXEC sp_executesql N'UPDATE ' + @TABLO + ' SET a_indirim = @INDIRIM, a_isk = @ISKOR, a_isktut = @ISKTUT, a_gsiskt = @GISKTUT,
                 a_kdvtut = @KDVTUT, a_tutar = @MALTUT, a_dtut = @MALTUT / @KUR, a_sbrmmik = a_mik / @CRP, a_sbrmfiy = a_brmfiy * @CRP' +
                 CASE WHEN @SIP = 1 THEN '' ELSE ', a_otvtut = @OTVTUT, a_oivt = @OIVTUT' END + @SART,
             N'@INDIRIM float, @ISKOR float, @ISKTUT float, @GISKTUT float, @KDVTUT float, @MALTUT float, @KUR float, @CRP float,
               @OTVTUT float, @OIVTUT float, @T int, @I int, @S int',
             @INDIRIM = @INDIRIM, @ISKOR = @ISKOR, @ISKTUT = @ISKTUT, @GISKTUT = @GISKTUT, @KDVTUT = @KDVTUT, @MALTUT = @MALTUT,
             @KUR = @KUR, @CRP = @CRP, @OTVTUT = @OTVTUT, @OIVTUT = @OIVTUT, @T = @BTUR, @I = @BID, @S = @BSIRA
    END
    SET @X = @X + 1
END
GO

-- Maliyet: a stock's unit cost on @Tarih by costing method @MTur, from the stock movements (stkhdet; the depot moves 49 and 50
-- left out as the stock totals leave them out) of the period that holds that day (tbl_peryot; the first firm's where several
-- do, as the call names no firm), an entry's unit cost being its net amount over its quantity ((a_tutar - a_kdvtut) / a_mik,
-- as rapor_stok reads the amounts): 1 FIFO, the cost of the oldest entry that the exits up to that day have not used up (the
-- last entry's when all are used); 3 weighted average of the entries up to that day; 4 moving weighted average, worked out
-- entry by entry as the stock goes in and out; any other method 0. @Guncelle is taken and, the stock card having no cost
-- column, changes nothing.
CREATE PROCEDURE Maliyet
    @StokID int,
    @Tarih datetime,
    @MTur int = 0,
    @Guncelle int = 0,
    @MaliyetTutar float OUTPUT
AS
DECLARE @TABLO nvarchar(128) = (SELECT TOP 1 'tbl_' + RIGHT('00' + CAST(a_id AS varchar(10)), 3) + '_' + RIGHT('0' + CAST(a_sira AS varchar(10)), 2) + '_stkhdet'
                                   FROM tbl_peryot WHERE a_myilbas <= @Tarih AND a_myilson >= @Tarih ORDER BY a_id, a_sira)
SET @MaliyetTutar = 0
IF @TABLO IS NULL RETURN
DECLARE @SQL nvarchar(max) = REPLACE(N'DECLARE @HAR TABLE (sira int, gc nvarchar(1), mik float, fiyat float)
INSERT INTO @HAR (sira, gc, mik, fiyat)
SELECT ROW_NUMBER() OVER (ORDER BY a_tarih, CASE WHEN a_gc = @GIRIS THEN 0 ELSE 1 END, a_tur, a_id, a_sira), a_gc, ISNULL(a_mik, 0),
       CASE WHEN ISNULL(a_mik, 0) = 0 THEN 0 ELSE (ISNULL(a_tutar, 0) - ISNULL(a_kdvtut, 0)) / a_mik END
  FROM {STKHDET}
 WHERE a_stok_id = @StokID AND a_tur <> 49 AND a_tur <> 50 AND a_gc IN (@GIRIS, @CIKIS) AND a_tarih < DATEADD(day, 1, @Tarih)
SET @MaliyetTutar = 0
IF @MTur = 3
    SELECT @MaliyetTutar = ISNULL(SUM(mik * fiyat) / NULLIF(SUM(mik), 0), 0) FROM @HAR WHERE gc = @GIRIS
ELSE IF @MTur = 1
BEGIN
    DECLARE @CIKAN float = (SELECT ISNULL(SUM(mik), 0) FROM @HAR WHERE gc = @CIKIS), @BIRIKEN float = 0
    DECLARE @X int = 1, @N int = (SELECT COUNT(*) FROM @HAR), @GC nvarchar(1), @MIK float, @FIYAT float, @BULDU bit = 0
    WHILE @X <= @N AND @BULDU = 0
    BEGIN
        SELECT @GC = gc, @MIK = mik, @FIYAT = fiyat FROM @HAR WHERE sira = @X
        IF @GC = @GIRIS
        BEGIN
            SET @MaliyetTutar = @FIYAT
            SET @BIRIKEN = @BIRIKEN + @MIK
            IF @BIRIKEN > @CIKAN SET @BULDU = 1
        END
        SET @X = @X + 1
    END
END
ELSE IF @MTur = 4
BEGIN
    DECLARE @I int = 1, @SAY int = (SELECT COUNT(*) FROM @HAR), @STOK float = 0, @ORT float = 0, @HGC nvarchar(1), @HMIK float, @HFIY float
    WHILE @I <= @SAY
    BEGIN
        SELECT @HGC = gc, @HMIK = mik, @HFIY = fiyat FROM @HAR WHERE sira = @I
        IF @HGC = @GIRIS
        BEGIN
            SET @ORT = CASE WHEN @STOK + @HMIK > 0 THEN (CASE WHEN @STOK > 0 THEN @STOK * @ORT ELSE 0 END + @HMIK * @HFIY) / (CASE WHEN @STOK > 0 THEN @STOK ELSE 0 END + @HMIK) ELSE @HFIY END
            SET @STOK = @STOK + @HMIK
        END
        ELSE
            SET @STOK = @STOK - @HMIK
        SET @I = @I + 1
    END
    SET @MaliyetTutar = @ORT
END', N'{STKHDET}', @TABLO)
EXEC sp_executesql @SQL, N'@StokID int, @Tarih datetime, @MTur int, @GIRIS nvarchar(1), @CIKIS nvarchar(1), @MaliyetTutar float OUTPUT',
     @StokID = @StokID, @Tarih = @Tarih, @MTur = @MTur, @GIRIS = N'G', @CIKIS = N'C', @MaliyetTutar = @MaliyetTutar OUTPUT
GO
