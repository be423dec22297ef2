-- GALBEREX database: the tables of one period of a firm. T-SQL for SQL Server. The prefix is left
-- open as the token tbl_FFF_PP_ (FFF: the firm's three-digit code, PP: the period's two-digit
-- number, e.g. tbl_FFF_PP_stkhdet is tbl_001_01_stkhdet, as FIRMA_DEG builds KUL.tper). Replace
-- tbl_FFF_PP_ first, then tbl_FFF_ (none here). Written from the columns that the program's
-- queries read and write.

CREATE TABLE [dbo].[tbl_FFF_PP_bnkvirdet] (
    [a_ack] [nvarchar](max) NULL,
    [a_banka_id] [int] NULL,
    [a_mebla] [float] NULL,
    [a_ngc_id] [int] NULL,
    [a_ngc_tur] [float] NULL,
    [a_tarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_csbdet] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_islemid] [int] NULL,
    [a_isturid] [int] NULL,
    [a_kartid] [int] NULL,
    [a_key] [nvarchar](255) NULL,
    [a_masid] [int] NULL,
    [a_masmer] [float] NULL,
    [a_masyer] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_csbmas] (
    [a_tur] [int] NULL,
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_aciklama] [nvarchar](max) NULL,
    [a_bid] [int] NULL,
    [a_bloke] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_cid] [int] NULL,
    [a_cuser] [int] NULL,
    [a_devir] [nvarchar](255) NULL,
    [a_istar] [datetime] NULL,
    [a_kesin] [int] NULL,
    [a_key] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_muhent] [float] NULL,
    [a_muhid] [int] NULL,
    [a_muhtur] [float] NULL,
    [a_muser] [int] NULL,
    [a_subeid] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_csdurum] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_csislem] (
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_ack] [nvarchar](max) NULL,
    [a_bdetid] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_cuser] [int] NULL,
    [a_durum] [int] NULL,
    [a_isturid] [int] NULL,
    [a_kartid] [int] NULL,
    [a_key] [nvarchar](255) NULL,
    [a_masid] [int] NULL,
    [a_ngc_id] [int] NULL,
    [a_ngc_tur] [float] NULL,
    [a_tanzimtar] [datetime] NULL,
    [a_vadetar] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_csistur] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_bc] [nvarchar](255) NULL,
    [a_cs] [nvarchar](255) NULL,
    [a_durumid] [int] NULL,
    [a_grp] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_cskart] (
    [a_tur] [nvarchar](255) NULL,
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_banka] [nvarchar](255) NULL,
    [a_bankaid] [int] NULL,
    [a_borclu] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_cid] [int] NULL,
    [a_cirocari] [float] NULL,
    [a_cuser] [int] NULL,
    [a_devdurum] [float] NULL,
    [a_devir] [nvarchar](255) NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_durum] [int] NULL,
    [a_grpid] [int] NULL,
    [a_hesap] [nvarchar](255) NULL,
    [a_iban] [nvarchar](255) NULL,
    [a_ilsube] [nvarchar](255) NULL,
    [a_kefil1] [nvarchar](255) NULL,
    [a_kefil2] [nvarchar](255) NULL,
    [a_key] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_muser] [int] NULL,
    [a_odyeri] [nvarchar](255) NULL,
    [a_partah] [nvarchar](255) NULL,
    [a_portno] [nvarchar](255) NULL,
    [a_puladet] [float] NULL,
    [a_refid] [int] NULL,
    [a_serino] [nvarchar](255) NULL,
    [a_sube] [nvarchar](255) NULL,
    [a_tahtembanka] [float] NULL,
    [a_tanzimtar] [datetime] NULL,
    [a_tcnosu] [nvarchar](255) NULL,
    [a_tutar] [float] NULL,
    [a_vadetar] [datetime] NULL,
    [a_vdairesi] [nvarchar](255) NULL,
    [a_vnosu] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_cskrtgrp] (
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_cs] [nvarchar](255) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_depistbag] (
    [a_dif_id] [int] NULL,
    [a_dif_tur] [float] NULL,
    [a_dtf_id] [int] NULL,
    [a_dtf_tur] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_depistdet] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_fiyat] [float] NULL,
    [a_hesmik] [float] NULL,
    [a_kapamik] [float] NULL,
    [a_mdate] [datetime] NULL,
    [a_miktar] [float] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_pdasevk] [nvarchar](255) NULL,
    [a_sack] [nvarchar](max) NULL,
    [a_sbrm] [nvarchar](255) NULL,
    [a_sbrmcrp] [float] NULL,
    [a_sbrmfiy] [float] NULL,
    [a_sbrmmik] [float] NULL,
    [a_stok_id] [int] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_depistmas] (
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_cdepo_id] [int] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_gdepo_id] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_kulonay] [float] NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_starih] [datetime] NULL,
    [a_statu] [float] NULL,
    [a_sube_id] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL,
    [a_yononay] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_fatirs] (
    [f_id] [int] NULL,
    [f_tur] [int] NULL,
    [i_id] [int] NULL,
    [i_tur] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_faturakapat] (
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_cekimtaksit] [float] NULL,
    [a_cekimturu] [nvarchar](255) NULL,
    [a_cihazid] [int] NULL,
    [a_cstur] [nvarchar](255) NULL,
    [a_eid] [int] NULL,
    [a_etur] [float] NULL,
    [a_evrak] [nvarchar](255) NULL,
    [a_fid] [int] NULL,
    [a_ftur] [float] NULL,
    [a_masterid] [int] NULL,
    [a_refid] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_faturaode] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_gidermakbuz] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_oran1] [float] NULL,
    [a_oran2] [float] NULL,
    [a_toplam] [float] NULL,
    [a_tutar1] [float] NULL,
    [a_tutar2] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_giderpus] (
    [a_id] [int] NULL,
    [mf_id] [int] NULL,
    [mf_tur] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_idefter] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_aciklama] [nvarchar](max) NULL,
    [a_belge] [nvarchar](255) NULL,
    [a_bloke] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_depid] [int] NULL,
    [a_fiyat] [float] NULL,
    [a_isltip] [nvarchar](255) NULL,
    [a_istisna] [float] NULL,
    [a_kdvdh] [nvarchar](255) NULL,
    [a_kdvtut] [float] NULL,
    [a_kdvyuzde] [float] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_miktar] [float] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_nettut] [float] NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_maxid] (
    [a_tur] [nvarchar](255) NULL,
    [a_id] [int] NULL,
    [a_adi] [nvarchar](255) NULL,
    [a_deger] [float] NULL,
    [a_gc] [nvarchar](255) NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_sablon] [nvarchar](max) NULL,
    [a_max] [int] NULL,
    [a_belgeno] [nvarchar](50) NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_mizdet] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_alacak] [float] NULL,
    [a_belgetur] [float] NULL,
    [a_bloke] [int] NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_borc] [float] NULL,
    [a_btarih] [datetime] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_dtuta] [float] NULL,
    [a_kesin] [int] NULL,
    [a_kod] [int] NULL,
    [a_sirano] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_vtarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_mizmas] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_alacak] [float] NULL,
    [a_bloke] [int] NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_borc] [float] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_kesin] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_statu] [float] NULL,
    [a_tarih] [datetime] NULL,
    [a_yevmno] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_muhdet] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_alacak] [float] NULL,
    [a_belgetur] [float] NULL,
    [a_bloke] [int] NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_borc] [float] NULL,
    [a_btarih] [datetime] NULL,
    [a_cdepo] [float] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_dtuta] [float] NULL,
    [a_kesin] [int] NULL,
    [a_kod] [int] NULL,
    [a_sirano] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_vtarih] [datetime] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_muhmas] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_alacak] [float] NULL,
    [a_bloke] [int] NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_borc] [float] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_grup1] [float] NULL,
    [a_grup2] [float] NULL,
    [a_grup3] [float] NULL,
    [a_grup4] [float] NULL,
    [a_kesin] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_statu] [float] NULL,
    [a_tarih] [datetime] NULL,
    [a_yevmno] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_mustahsil] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_bagkuroran] [float] NULL,
    [a_bagkurtutar] [float] NULL,
    [a_meraoran] [float] NULL,
    [a_meratutar] [float] NULL,
    [a_stopajoran] [float] NULL,
    [a_stopajtutar] [float] NULL,
    [a_toplam] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_nakitgc] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_banka_id] [int] NULL,
    [a_belgeno] [nvarchar](255) NULL,
    [a_bloke] [int] NULL DEFAULT 0,
    [a_cari_id] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_cka] [nvarchar](255) NULL,
    [a_ckasa_id] [int] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_ctimeorder] [nvarchar](255) NULL,
    [a_cuser] [int] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_gc] [nvarchar](255) NULL,
    [a_hplan_id] [int] NULL,
    [a_islemno] [nvarchar](255) NULL,
    [a_kasa_id] [int] NULL,
    [a_kkt_komy] [float] NULL,
    [a_kkt_mas] [float] NULL,
    [a_masmer] [float] NULL,
    [a_masyer] [float] NULL,
    [a_mdate] [datetime] NULL,
    [a_mebla] [float] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_odenen] [float] NULL,
    [a_odid] [int] NULL,
    [a_odyer] [nvarchar](255) NULL,
    [a_personel_id] [int] NULL,
    [a_ref_id] [int] NULL,
    [a_sube_id] [int] NULL,
    [a_taksay] [float] NULL,
    [a_tarih] [datetime] NULL,
    [a_tektal] [float] NULL,
    [a_tip] [nvarchar](255) NULL,
    [a_ttarih] [datetime] NULL,
    [a_vtarih] [datetime] NULL,
    [a_yedekle] [float] NULL,
    [a_yer] [nvarchar](255) NULL,
    [a_yerid] [int] NULL,
    [a_yertur] [float] NULL,
    [mf_id] [int] NULL,
    [mf_tur] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_nots] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_not] [nvarchar](max) NULL,
    [a_uyar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_puantaj] (
    [a_ay] [int] NULL,
    [a_calsaat] [float] NULL,
    [a_calucret] [float] NULL,
    [a_messaat] [float] NULL,
    [a_mesucret] [float] NULL,
    [a_personel] [int] NULL,
    [a_yil] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_sipbag] (
    [a_fisid] [int] NULL,
    [a_fissira] [int] NULL,
    [a_fistur] [float] NULL,
    [a_sipid] [int] NULL,
    [a_sipsira] [int] NULL,
    [a_siptur] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_sipdet] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_akcari_id] [int] NULL,
    [a_ambar_id] [int] NULL,
    [a_asorti_id] [int] NULL,
    [a_asorti_mik] [float] NULL,
    [a_atar] [datetime] NULL,
    [a_barkod] [nvarchar](255) NULL,
    [a_bloke] [int] NULL,
    [a_brmfiy] [float] NULL,
    [a_cari_id] [int] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_durum] [nvarchar](255) NULL,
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
    [a_kdv] [float] NULL,
    [a_kdvtut] [float] NULL,
    [a_kesin] [int] NULL,
    [a_mik] [float] NULL,
    [a_miktar] [float] NULL,
    [a_perid] [int] NULL,
    [a_recete_id] [int] NULL,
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
    [a_tel] [nvarchar](255) NULL,
    [a_teslim] [nvarchar](255) NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_sipmas] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_ambar_id] [int] NULL,
    [a_bloke] [int] NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_cambar_id] [int] NULL,
    [a_cari_id] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_cyansit] [nvarchar](255) NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_fadres1] [nvarchar](max) NULL,
    [a_fadres2] [nvarchar](max) NULL,
    [a_fcari] [nvarchar](255) NULL,
    [a_fl_id] [int] NULL,
    [a_fvda] [nvarchar](255) NULL,
    [a_fvno] [nvarchar](255) NULL,
    [a_gelsip] [float] NULL,
    [a_giskonto] [float] NULL,
    [a_is_ambsek] [nvarchar](255) NULL,
    [a_is_naksek] [nvarchar](255) NULL,
    [a_is_odesek] [nvarchar](255) NULL,
    [a_is_sevsek] [nvarchar](255) NULL,
    [a_isktop] [float] NULL,
    [a_kalisktop] [float] NULL,
    [a_kapat] [float] NULL DEFAULT 0,
    [a_kdvtevora] [float] NULL,
    [a_kdvtevtut] [float] NULL,
    [a_kdvtop] [float] NULL,
    [a_kesin] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_kur_guncelle] [float] NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_sadres1] [nvarchar](max) NULL,
    [a_sadres2] [nvarchar](max) NULL,
    [a_scari] [nvarchar](255) NULL,
    [a_sipaltur] [float] NULL,
    [a_sube_id] [int] NULL,
    [a_svda] [nvarchar](255) NULL,
    [a_svno] [nvarchar](255) NULL,
    [a_syansit] [nvarchar](255) NULL,
    [a_tah_bnk] [nvarchar](255) NULL,
    [a_tah_kup] [nvarchar](255) NULL,
    [a_tah_tak] [nvarchar](255) NULL,
    [a_tah_tur] [nvarchar](255) NULL,
    [a_tah_tut] [float] NULL,
    [a_tarih] [datetime] NULL,
    [a_teslim] [datetime] NULL,
    [a_tuttop] [float] NULL,
    [a_vadetarihi] [datetime] NULL,
    [a_webonay] [nvarchar](255) NULL,
    [a_websipid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_smm] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_belgeno] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_cid] [int] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_gvs] [nvarchar](255) NULL,
    [a_islemno] [nvarchar](255) NULL,
    [a_kdv] [float] NULL,
    [a_mdate] [datetime] NULL,
    [a_mebla] [float] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_net] [float] NULL,
    [a_tarih] [datetime] NULL,
    [a_toplam] [float] NULL,
    [a_yekun] [nvarchar](255) NULL,
    [a_ygvs] [nvarchar](255) NULL,
    [a_ykdv] [float] NULL,
    [mf_id] [int] NULL,
    [mf_tur] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_stkcdet] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_ambar_id] [int] NULL,
    [a_asorti_id] [int] NULL,
    [a_asorti_mik] [float] NULL,
    [a_atar] [datetime] NULL,
    [a_barkod] [nvarchar](255) NULL,
    [a_bloke] [int] NULL,
    [a_brmfiy] [float] NULL,
    [a_cari_id] [int] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_durum] [nvarchar](255) NULL,
    [a_fateh] [nvarchar](255) NULL,
    [a_fatfiyat] [float] NULL,
    [a_fatid] [int] NULL,
    [a_fattur] [float] NULL,
    [a_giskonto] [float] NULL,
    [a_gsisko] [float] NULL,
    [a_gsiskt] [float] NULL,
    [a_indirim] [float] NULL,
    [a_isk] [float] NULL,
    [a_isk1] [float] NULL,
    [a_isk2] [float] NULL,
    [a_isk3] [float] NULL,
    [a_isk4] [float] NULL,
    [a_isk5] [float] NULL,
    [a_isktop] [float] NULL,
    [a_isktut] [float] NULL,
    [a_kdv] [float] NULL,
    [a_kdvtop] [float] NULL,
    [a_kdvtut] [float] NULL,
    [a_kesin] [int] NULL,
    [a_masmer] [float] NULL,
    [a_masraf] [float] NULL,
    [a_masyer] [float] NULL,
    [a_mik] [float] NULL,
    [a_miktar] [float] NULL,
    [a_oivt] [float] NULL,
    [a_oivy] [float] NULL,
    [a_otv] [float] NULL,
    [a_otvtut] [float] NULL,
    [a_perid] [int] NULL,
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
    [a_tutar] [float] NULL,
    [a_tuttop] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_stkcmas] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_adresid] [int] NULL,
    [a_ambar_id] [int] NULL,
    [a_bloke] [int] NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_cari_id] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ciktur] [nvarchar](255) NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_did] [int] NULL,
    [a_dkatur] [float] NULL,
    [a_dkayer] [float] NULL,
    [a_dkur] [float] NULL,
    [a_dtaksay] [float] NULL,
    [a_dtut] [float] NULL,
    [a_efat] [float] NULL,
    [a_fadres1] [nvarchar](max) NULL,
    [a_fadres2] [nvarchar](max) NULL,
    [a_fattur] [float] NULL,
    [a_fcari] [nvarchar](255) NULL,
    [a_fl_id] [int] NULL,
    [a_fvda] [nvarchar](255) NULL,
    [a_fvno] [nvarchar](255) NULL,
    [a_giskonto] [float] NULL,
    [a_harpuan] [float] NULL,
    [a_indirtop] [float] NULL,
    [a_irsaliye] [nvarchar](255) NULL,
    [a_irsaliyetar] [datetime] NULL,
    [a_isktop] [float] NULL,
    [a_ka] [nvarchar](255) NULL,
    [a_kalisktop] [float] NULL,
    [a_katur] [float] NULL,
    [a_kayer] [float] NULL,
    [a_kdvtevora] [float] NULL,
    [a_kdvtevtut] [float] NULL,
    [a_kdvtop] [float] NULL,
    [a_kdvyuv] [float] NULL,
    [a_kesin] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_komtut] [float] NULL,
    [a_masraftop] [float] NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_oivt] [float] NULL,
    [a_oplan_id] [int] NULL,
    [a_otvtop] [float] NULL,
    [a_personel] [int] NULL,
    [a_sipno] [nvarchar](255) NULL,
    [a_sube_id] [int] NULL,
    [a_taksay] [float] NULL,
    [a_tarih] [datetime] NULL,
    [a_tuttop] [float] NULL,
    [a_vadetarihi] [datetime] NULL,
    [a_yer] [nvarchar](255) NULL,
    [a_yerid] [int] NULL,
    [a_yertur] [float] NULL,
    [a_yurtdisi] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_stkgdet] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_ambar_id] [int] NULL,
    [a_asorti_id] [int] NULL,
    [a_asorti_mik] [float] NULL,
    [a_atar] [datetime] NULL,
    [a_bloke] [int] NULL,
    [a_brmfiy] [float] NULL,
    [a_cari_id] [int] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_durum] [nvarchar](255) NULL,
    [a_fateh] [nvarchar](255) NULL,
    [a_fatfiyat] [float] NULL,
    [a_fatid] [int] NULL,
    [a_fattur] [float] NULL,
    [a_giskonto] [float] NULL,
    [a_gsisko] [float] NULL,
    [a_gsiskt] [float] NULL,
    [a_indirim] [float] NULL,
    [a_isk] [float] NULL,
    [a_isk1] [float] NULL,
    [a_isk2] [float] NULL,
    [a_isk3] [float] NULL,
    [a_isk4] [float] NULL,
    [a_isk5] [float] NULL,
    [a_isktop] [float] NULL,
    [a_isktut] [float] NULL,
    [a_kdv] [float] NULL,
    [a_kdvtop] [float] NULL,
    [a_kdvtut] [float] NULL,
    [a_kesin] [int] NULL,
    [a_masmer] [float] NULL,
    [a_masraf] [float] NULL,
    [a_masyer] [float] NULL,
    [a_mik] [float] NULL,
    [a_oivt] [float] NULL,
    [a_oivy] [float] NULL,
    [a_otv] [float] NULL,
    [a_otvtut] [float] NULL,
    [a_perid] [int] NULL,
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
    [a_teslim] [nvarchar](255) NULL,
    [a_tutar] [float] NULL,
    [a_tuttop] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_stkgmas] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_adresid] [int] NULL,
    [a_ambar_id] [int] NULL,
    [a_bloke] [int] NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_cari_id] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ciktur] [nvarchar](255) NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_did] [int] NULL,
    [a_dkatur] [float] NULL,
    [a_dkayer] [float] NULL,
    [a_dkur] [float] NULL,
    [a_dtaksay] [float] NULL,
    [a_dtut] [float] NULL,
    [a_efat] [float] NULL,
    [a_fadres1] [nvarchar](max) NULL,
    [a_fadres2] [nvarchar](max) NULL,
    [a_fattur] [float] NULL,
    [a_fcari] [nvarchar](255) NULL,
    [a_fl_id] [int] NULL,
    [a_fvda] [nvarchar](255) NULL,
    [a_fvno] [nvarchar](255) NULL,
    [a_giskonto] [float] NULL,
    [a_harpuan] [float] NULL,
    [a_indirtop] [float] NULL,
    [a_irsaliye] [nvarchar](255) NULL,
    [a_irsaliyetar] [datetime] NULL,
    [a_isktop] [float] NULL,
    [a_ka] [nvarchar](255) NULL,
    [a_kalisktop] [float] NULL,
    [a_katur] [float] NULL,
    [a_kayer] [float] NULL,
    [a_kdvtevora] [float] NULL,
    [a_kdvtevtut] [float] NULL,
    [a_kdvtop] [float] NULL,
    [a_kdvyuv] [float] NULL,
    [a_kesin] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_komtut] [float] NULL,
    [a_masraftop] [float] NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_oivt] [float] NULL,
    [a_oplan_id] [int] NULL,
    [a_otvtop] [float] NULL,
    [a_personel] [int] NULL,
    [a_sipno] [nvarchar](255) NULL,
    [a_sube_id] [int] NULL,
    [a_taksay] [float] NULL,
    [a_tarih] [datetime] NULL,
    [a_tuttop] [float] NULL,
    [a_vadetarihi] [datetime] NULL,
    [a_yer] [nvarchar](255) NULL,
    [a_yerid] [int] NULL,
    [a_yertur] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_stkhdet] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_ambar_id] [int] NULL,
    [a_asorti_id] [int] NULL,
    [a_asorti_mik] [float] NULL,
    [a_atar] [datetime] NULL,
    [a_barkod] [nvarchar](255) NULL,
    [a_bloke] [int] NULL,
    [a_brmfiy] [float] NULL,
    [a_cari_id] [int] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_durum] [nvarchar](255) NULL,
    [a_fateh] [nvarchar](255) NULL,
    [a_fatfiyat] [float] NULL,
    [a_fatid] [int] NULL,
    [a_fattur] [float] NULL,
    [a_gc] [nvarchar](255) NULL,
    [a_giskonto] [float] NULL,
    [a_gsisko] [float] NULL,
    [a_gsiskt] [float] NULL,
    [a_indirim] [float] NULL,
    [a_isk] [float] NULL,
    [a_isk1] [float] NULL,
    [a_isk2] [float] NULL,
    [a_isk3] [float] NULL,
    [a_isk4] [float] NULL,
    [a_isk5] [float] NULL,
    [a_isktop] [float] NULL,
    [a_isktut] [float] NULL,
    [a_kdv] [float] NULL,
    [a_kdvtop] [float] NULL,
    [a_kdvtut] [float] NULL,
    [a_kesin] [int] NULL,
    [a_masmer] [float] NULL,
    [a_masraf] [float] NULL,
    [a_masyer] [float] NULL,
    [a_mik] [float] NULL,
    [a_oivt] [float] NULL,
    [a_oivy] [float] NULL,
    [a_otv] [float] NULL,
    [a_otvtut] [float] NULL,
    [a_perid] [int] NULL,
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
    [a_tutar] [float] NULL,
    [a_tuttop] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_stkhmas] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_adresid] [int] NULL,
    [a_ambar_id] [int] NULL,
    [a_bloke] [int] NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_cari_id] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ciktur] [nvarchar](255) NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_did] [int] NULL,
    [a_dkatur] [float] NULL,
    [a_dkayer] [float] NULL,
    [a_dkur] [float] NULL,
    [a_dtaksay] [float] NULL,
    [a_dtut] [float] NULL,
    [a_efat] [float] NULL,
    [a_fadres1] [nvarchar](max) NULL,
    [a_fadres2] [nvarchar](max) NULL,
    [a_fatbag] [nvarchar](255) NULL,
    [a_fattur] [float] NULL,
    [a_fcari] [nvarchar](255) NULL,
    [a_fl_id] [int] NULL,
    [a_fvda] [nvarchar](255) NULL,
    [a_fvno] [nvarchar](255) NULL,
    [a_gc] [nvarchar](255) NULL,
    [a_giskonto] [float] NULL,
    [a_harpuan] [float] NULL,
    [a_indirtop] [float] NULL,
    [a_irsaliye] [nvarchar](255) NULL,
    [a_irsaliyetar] [datetime] NULL,
    [a_isktop] [float] NULL,
    [a_ka] [nvarchar](255) NULL,
    [a_kalisktop] [float] NULL,
    [a_katur] [float] NULL,
    [a_kayer] [float] NULL,
    [a_kdvtevora] [float] NULL,
    [a_kdvtevtut] [float] NULL,
    [a_kdvtop] [float] NULL,
    [a_kdvyuv] [float] NULL,
    [a_kesin] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_komtut] [float] NULL,
    [a_masraftop] [float] NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_oivt] [float] NULL,
    [a_oplan_id] [int] NULL,
    [a_otvtop] [float] NULL,
    [a_personel] [int] NULL,
    [a_sipno] [nvarchar](255) NULL,
    [a_sube_id] [int] NULL,
    [a_taksay] [float] NULL,
    [a_tarih] [datetime] NULL,
    [a_tuttop] [float] NULL,
    [a_vadetarihi] [datetime] NULL,
    [a_yazsay] [float] NULL,
    [a_yer] [nvarchar](255) NULL,
    [a_yerid] [int] NULL,
    [a_yertur] [float] NULL,
    [a_yurtdisi] [float] NULL,
    [mf_id] [int] NULL,
    [mf_tur] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_stsaydet] (
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_depo_id] [int] NULL,
    [a_fiyat] [float] NULL,
    [a_kesin] [int] NULL,
    [a_mevcut] [float] NULL,
    [a_mikdur] [nvarchar](255) NULL,
    [a_miktar] [float] NULL,
    [a_sayilan] [float] NULL,
    [a_seriack] [nvarchar](max) NULL,
    [a_serilot] [nvarchar](255) NULL,
    [a_serilotmik] [nvarchar](255) NULL,
    [a_seriparti] [nvarchar](255) NULL,
    [a_stok_id] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_stsaymas] (
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_cdate] [datetime] NULL,
    [a_cfisid] [int] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_depo_id] [int] NULL,
    [a_gfisid] [int] NULL,
    [a_kesin] [int] NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_takdet] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_borcu] [float] NULL,
    [a_cari] [int] NULL,
    [a_fisno] [int] NULL,
    [a_gun] [int] NULL,
    [a_kalan] [float] NULL,
    [a_odenen] [float] NULL,
    [a_odetur] [nvarchar](255) NULL,
    [a_otarih] [datetime] NULL,
    [a_pesinat] [float] NULL,
    [a_sube_id] [int] NULL,
    [a_tbtarih] [datetime] NULL,
    [a_ttarih] [datetime] NULL,
    [a_tutar] [float] NULL,
    [a_vadefark] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_takdetode] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_cid] [int] NULL,
    [a_ctur] [nvarchar](255) NULL,
    [a_fisno] [int] NULL,
    [a_odenen] [float] NULL,
    [a_odetur] [nvarchar](255) NULL,
    [a_oid] [int] NULL,
    [a_osira] [int] NULL,
    [a_otarih] [datetime] NULL,
    [a_otur] [float] NULL,
    [a_ttarih] [datetime] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_takdetodecs] (
    [a_cid] [int] NULL,
    [a_cskartid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_tekdet] (
    [a_ambar_id] [int] NULL,
    [a_cari_id] [int] NULL,
    [a_stok_id] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_tekmas] (
    [a_ambar_id] [int] NULL,
    [a_cari_id] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_uagacdet] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_sira] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_ambar_id] [int] NULL,
    [a_bloke] [int] NULL,
    [a_brmfiy] [float] NULL,
    [a_cari_id] [int] NULL,
    [a_did] [int] NULL,
    [a_dkur] [float] NULL,
    [a_dtut] [float] NULL,
    [a_isk] [float] NULL,
    [a_isktut] [float] NULL,
    [a_kdv] [float] NULL,
    [a_kdvtut] [float] NULL,
    [a_kesin] [int] NULL,
    [a_mik] [float] NULL,
    [a_stok_id] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_tutar] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_uagacmas] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_adet] [float] NULL,
    [a_ambar_id] [int] NULL,
    [a_bastar] [datetime] NULL,
    [a_bloke] [int] NULL,
    [a_bno] [nvarchar](255) NULL,
    [a_cari_id] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_ebat] [nvarchar](255) NULL,
    [a_giskonto] [float] NULL,
    [a_isktop] [float] NULL,
    [a_isleyis] [float] NULL,
    [a_kdvtop] [float] NULL,
    [a_kesin] [int] NULL,
    [a_kod] [nvarchar](255) NULL,
    [a_mdate] [datetime] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_oplan_id] [int] NULL,
    [a_otour] [nvarchar](255) NULL,
    [a_pakettur] [float] NULL,
    [a_renk] [float] NULL,
    [a_sipadi] [nvarchar](255) NULL,
    [a_sipal] [nvarchar](255) NULL,
    [a_sipdur] [nvarchar](255) NULL,
    [a_sipozel1] [nvarchar](255) NULL,
    [a_sipozel2] [nvarchar](255) NULL,
    [a_sipozel3] [nvarchar](255) NULL,
    [a_subeid] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_testar] [datetime] NULL,
    [a_tuttop] [float] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_uretimgc] (
    [a_tur] [int] NULL,
    [a_id] [int] NULL,
    [a_ack] [nvarchar](max) NULL,
    [a_banka_id] [int] NULL,
    [a_belgeno] [nvarchar](255) NULL,
    [a_cari_id] [int] NULL,
    [a_cdate] [datetime] NULL,
    [a_cdepo] [float] NULL,
    [a_ctime] [nvarchar](50) NULL,
    [a_cuser] [int] NULL,
    [a_gc] [nvarchar](255) NULL,
    [a_gdepo] [float] NULL,
    [a_islemno] [nvarchar](255) NULL,
    [a_kasa_id] [int] NULL,
    [a_mdate] [datetime] NULL,
    [a_mebla] [float] NULL,
    [a_mtime] [nvarchar](50) NULL,
    [a_muser] [int] NULL,
    [a_onay] [float] NULL,
    [a_per_id] [int] NULL,
    [a_personel_id] [int] NULL,
    [a_planid] [int] NULL,
    [a_ref_id] [int] NULL,
    [a_tarih] [datetime] NULL,
    [a_yer] [nvarchar](255) NULL,
    [a_yerid] [int] NULL
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_virdet] (
    [a_tur] [int] NULL,
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY
);
GO

CREATE TABLE [dbo].[tbl_FFF_PP_virmas] (
    [a_tur] [int] NULL,
    [a_id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [a_bno] [nvarchar](255) NULL,
    [mf_id] [int] NULL,
    [mf_tur] [int] NULL
);
GO

-- seed ---------------------------------------------------------------------------------------
-- The period's document types, as the forms, reports and counters name them: a_tur the group whose
-- form offers the type (SCFAT sales invoices, SGFAT purchase invoices, SCIRS/SGIRS waybills,
-- SCFIS/SGFIS stock exit/entry slips, DEPO/DEPO1 transfers, SIPFIS orders, BHFIS bank slips, MUHFIS
-- accounting vouchers, URETGC production, DIST warehouse requests, SMM; KASA, CH, BANKA and TEKLIF
-- for types no form lists by group), a_id the type, a_gc the stock or money direction, a_deger +1
-- for the entry side and -1 for the exit side of stock documents. Counters start at 0.
INSERT INTO [dbo].[tbl_FFF_PP_maxid] ([a_tur], [a_id], [a_adi], [a_gc], [a_deger], [a_kod], [a_max]) VALUES
(N'SCFIS', 1, N'Stok Çıkış Fişi', N'C', -1, NULL, 0),
(N'SCFIS', 4, N'Sayım Eksiği Fişi', N'C', -1, NULL, 0),
(N'SCFIS', 5, N'Devir Çıkış Fişi', N'C', -1, NULL, 0),
(N'SGFIS', 6, N'Stok Giriş Fişi', N'G', 1, NULL, 0),
(N'SGFIS', 8, N'Sayım Fazlası Fişi', N'G', 1, NULL, 0),
(N'SGFIS', 9, N'Devir Giriş Fişi', N'G', 1, NULL, 0),
(N'SCFAT', 10, N'Perakende Satış Faturası', N'C', -1, NULL, 0),
(N'SCFAT', 11, N'Toptan Satış Faturası', N'C', -1, NULL, 0),
(N'SCFAT', 12, N'Perakende Satış İade Faturası', N'G', 1, NULL, 0),
(N'SCFAT', 13, N'Toptan Satış İade Faturası', N'G', 1, NULL, 0),
(N'SCFAT', 14, N'Verilen Hizmet Faturası', N'C', -1, NULL, 0),
(N'SCFAT', 15, N'Verilen Proforma Faturası', N'C', -1, NULL, 0),
(N'SCFAT', 16, N'Verilen Fiyat Farkı Faturası', N'C', -1, NULL, 0),
(N'SGFAT', 17, N'Mal Alım Faturası', N'G', 1, NULL, 0),
(N'SGFAT', 18, N'Alınan Hizmet Faturası', N'G', 1, NULL, 0),
(N'SGFAT', 19, N'Alınan Proforma Faturası', N'G', 1, NULL, 0),
(N'SGFAT', 20, N'Alım İade Faturası', N'C', -1, NULL, 0),
(N'SGFAT', 21, N'Alınan Fiyat Farkı Faturası', N'G', 1, NULL, 0),
(N'SGFAT', 22, N'Müstahsil Makbuzu', N'G', 1, NULL, 0),
(N'CH', 23, N'Alacak Dekontu', N'C', 0, NULL, 0),
(N'CH', 24, N'Borç Dekontu', N'G', 0, NULL, 0),
(N'BHFIS', 25, N'Bankadan Çekilen', N'C', 0, NULL, 0),
(N'BHFIS', 26, N'Bankaya Yatırılan', N'G', 0, NULL, 0),
(N'BHFIS', 27, N'Alınan Havale', N'G', 0, NULL, 0),
(N'BHFIS', 28, N'Gönderilen Havale', N'C', 0, NULL, 0),
(N'KASA', 29, N'Kasa Tahsilat', N'G', 0, NULL, 0),
(N'KASA', 30, N'Kasa Ödeme', N'C', 0, NULL, 0),
(N'SIPFIS', 33, N'Alınan Sipariş', N'C', -1, NULL, 0),
(N'SIPFIS', 34, N'Verilen Sipariş', N'G', 1, NULL, 0),
(N'TEKLIF', 38, N'Alınan Teklif', N'G', 1, NULL, 0),
(N'TEKLIF', 39, N'Verilen Teklif', N'C', -1, NULL, 0),
(N'SCIRS', 40, N'Perakende Satış İrsaliyesi', N'C', -1, NULL, 0),
(N'SCIRS', 41, N'Toptan Satış İrsaliyesi', N'C', -1, NULL, 0),
(N'SCIRS', 42, N'Konsinye Mal Çıkış İrsaliyesi', N'C', -1, NULL, 0),
(N'SGIRS', 43, N'Mal Alım İrsaliyesi', N'G', 1, NULL, 0),
(N'SGIRS', 44, N'Konsinye Mal Giriş İrsaliyesi', N'G', 1, NULL, 0),
(N'MUHFIS', 45, N'Mahsup Fişi', NULL, 0, NULL, 0),
(N'MUHFIS', 46, N'Tahsil Fişi', NULL, 0, NULL, 0),
(N'MUHFIS', 47, N'Tediye Fişi', NULL, 0, NULL, 0),
(N'MUHFIS', 48, N'Açılış Fişi', NULL, 0, NULL, 0),
(N'DEPO', 49, N'Depo Transfer Fişi', N'C', -1, NULL, 0),
(N'DEPO1', 50, N'Depo Transfer Giriş Fişi', N'G', 1, NULL, 0),
(N'SGFIS', 51, N'Üretimden Giriş Fişi', N'G', 1, NULL, 0),
(N'SCFIS', 52, N'Üretime Çıkış Fişi', N'C', -1, NULL, 0),
(N'SGFAT', 54, N'Mal Alım Faturası (KDV Dahil)', N'G', 1, NULL, 0),
(N'SMM', 61, N'Serbest Meslek Makbuzu', NULL, 0, NULL, 0),
(N'URETGC', 64, N'Üretim Fişi', NULL, 0, NULL, 0),
(N'BHFIS', 65, N'Kredi Kartı Satış', N'G', 0, NULL, 0),
(N'BHFIS', 66, N'Banka Komisyon Kesintisi', N'C', 0, NULL, 0),
(N'BHFIS', 67, N'Banka Virman Fişi', N'C', 0, NULL, 0),
(N'BANKA', 68, N'Virman Giriş', N'G', 0, N'BVIRC', 0),
(N'SGIRS', 69, N'Alım İade İrsaliyesi', N'C', -1, NULL, 0),
(N'SCFAT', 70, N'Satış Fişi', N'C', -1, NULL, 0),
(N'SGFAT', 71, N'Alış Fişi', N'G', 1, NULL, 0),
(N'KASA', 72, N'Kasa Virman', NULL, 0, NULL, 0),
(N'BHFIS', 74, N'Kredi Kartı Alış (Bankadan Ödeme)', N'C', 0, NULL, 0),
(N'SCFAT', 75, N'Ön Satış Faturası', N'C', -1, NULL, 0),
(N'BANKA', 77, N'Banka Çek Tahsili', N'G', 0, NULL, 0),
(N'BANKA', 79, N'Banka Senet Tahsili', N'G', 0, NULL, 0),
(N'BHFIS', 85, N'Banka Kredi Kullanımı', N'G', 0, NULL, 0),
(N'BHFIS', 86, N'Banka Kredi Ödemesi', N'C', 0, NULL, 0),
(N'SGFAT', 87, N'Konsinye Alış Faturası', N'G', 1, NULL, 0),
(N'SGFAT', 88, N'Gider Pusulası', N'G', 1, NULL, 0),
(N'DIST', 89, N'Depo İstek Fişi', NULL, 0, NULL, 0),
(N'BHFIS', 90, N'Bankaya Para Girişi', N'G', 0, NULL, 0),
(N'BHFIS', 91, N'Bankadan Para Çıkışı', N'C', 0, NULL, 0),
(N'SCIRS', 94, N'Perakende Satış İade İrsaliyesi', N'G', 1, NULL, 0),
(N'SCIRS', 95, N'Toptan Satış İade İrsaliyesi', N'G', 1, NULL, 0),
(N'SCIRS', 96, N'Ön Satış İrsaliyesi', N'C', -1, NULL, 0),
(N'BHFIS', 97, N'Kredi Kartı Tahsil Belgesi', N'G', 0, NULL, 0),
(N'SGIRS', 98, N'Mal Alım İrsaliyesi (KDV Dahil)', N'G', 1, NULL, 0),
(N'KASA', 114, N'Kasa Giriş', N'G', 0, NULL, 0),
(N'KASA', 115, N'Kasa Çıkış', N'C', 0, NULL, 0);
GO

-- The personnel payment slips that PERSONEL_ISLEM lists (maxid PIFIS): 31 and 32 pay the personnel, 81 takes money back.
INSERT INTO [dbo].[tbl_FFF_PP_maxid] ([a_tur], [a_id], [a_adi], [a_gc], [a_deger], [a_kod], [a_max]) VALUES
(N'PIFIS', 31, N'Personel Maaş Ödemesi', N'G', 0, NULL, 0),
(N'PIFIS', 32, N'Personel Avans Ödemesi', N'G', 0, NULL, 0),
(N'PIFIS', 81, N'Personel Tahsilatı', N'C', 0, NULL, 0);
GO

-- Cheque and note slips: the slip types (maxid CSBRD; even numbers cheques, odd numbers notes), the card groups, the first
-- operation and the portfolio state, so that a period can take its first slip. 104-111 are the carry-over slips that
-- CEKSENKART_D and A_DEVIR write for a card's state after its entry slip (110 is written by neither and left out).
INSERT INTO [dbo].[tbl_FFF_PP_maxid] ([a_tur], [a_id], [a_adi], [a_gc], [a_deger], [a_kod], [a_max]) VALUES
(N'CSBRD', 100, N'Çek Giriş Bordrosu', N'G', 0, N'', 0),
(N'CSBRD', 101, N'Senet Giriş Bordrosu', N'G', 0, N'', 0),
(N'CSBRD', 102, N'Çek Çıkış Bordrosu', N'C', 0, N'', 0),
(N'CSBRD', 103, N'Senet Çıkış Bordrosu', N'C', 0, N'', 0),
(N'CSBRD', 104, N'Çek Tahsile Devir Bordrosu', N'C', 0, N'', 0),
(N'CSBRD', 105, N'Senet Tahsile Devir Bordrosu', N'C', 0, N'', 0),
(N'CSBRD', 106, N'Çek Teminata Devir Bordrosu', N'C', 0, N'', 0),
(N'CSBRD', 107, N'Senet Teminata Devir Bordrosu', N'C', 0, N'', 0),
(N'CSBRD', 108, N'Çek Ciro / Karşılıksız Devir Bordrosu', N'C', 0, N'', 0),
(N'CSBRD', 109, N'Senet Ciro / Protesto Devir Bordrosu', N'C', 0, N'', 0),
(N'CSBRD', 111, N'Borç Senedi Protesto Devir Bordrosu', N'C', 0, N'', 0);
GO
INSERT INTO [dbo].[tbl_FFF_PP_cskrtgrp] ([a_id], [a_adi], [a_cs]) VALUES
(1, N'Müşteri Çeki', N'C'), (2, N'Müşteri Senedi', N'S'), (3, N'Kendi Çekimiz', N'C'), (4, N'Kendi Senedimiz', N'S');
GO
INSERT INTO [dbo].[tbl_FFF_PP_csdurum] ([a_id], [a_adi]) VALUES (1, N'Portföyde'), (2, N'Kendi Çekimiz'), (3, N'Borç Senedimiz'), (4, N'Ciro Edildi'),
(5, N'Tahsile Verildi'), (6, N'Teminata Verildi'), (8, N'Karşılıksız'), (9, N'Protesto Edildi'), (11, N'Tahsil Edilemiyor');
GO
-- The operation types as CEKSENKART_D names them (card group, state it leaves, C cheque / S note); the types that no code names are left out.
INSERT INTO [dbo].[tbl_FFF_PP_csistur] ([a_id], [a_adi], [a_grp], [a_durumid], [a_cs], [a_bc]) VALUES (1, N'Çek Girişi', N'1', 1, N'C', N'B');
INSERT INTO [dbo].[tbl_FFF_PP_csistur] ([a_id], [a_adi], [a_grp], [a_durumid], [a_cs]) VALUES
(2, N'Senet Girişi', N'2', 1, N'S'), (3, N'Çek Çıkışımız', N'3', 2, N'C'), (4, N'Senet Çıkışı', N'4', 3, N'S'), (5, N'Çek Ciro', N'1', 4, N'C'),
(6, N'Senet Cirosu', N'2', 4, N'S'), (7, N'Tahsile Verildi', N'1', 5, N'C'), (8, N'Senet Tahsile Verildi', N'2', 5, N'S'), (9, N'Teminata Verildi', N'1', 6, N'C'),
(10, N'Senet Teminata Verildi', N'2', 6, N'S'), (14, N'Portföyde Karşılıksız', N'1', 8, N'C'), (20, N'Tahsil Edilemiyor', N'1', 11, N'C'),
(24, N'Senet Protesto', N'2', 9, N'S'), (30, N'Senet Tahsil Edilemiyor', N'2', 11, N'S'), (35, N'Senet Protesto', N'4', 9, N'S'), (36, N'Tahsil Edilemiyor', N'4', 11, N'S');
GO

