-- The empty database "data.accdb" (a SQLite file for the OleDb stand-in), version 1.0.0.
-- The program's Users.PatchDbV101 brings it to 1.0.1 after the first login: it adds
-- TbPPh42BuktiPotongA.FasilitasCovid, TbPPh42RefTarif.SewakhususCovid, form 19 and income
-- type 34, and makes A73, A75 and A76 of TbPPh42IndukSpt DOUBLE.
-- Text compares ignore case (COLLATE NOCASE), as in Access. Dates are 'dd/MM/yyyy' text.
-- Amounts are DOUBLE (REAL affinity; Mono.Data.Sqlite reads a column declared REAL as Single).

BEGIN TRANSACTION;

CREATE TABLE TbUsers (
    username TEXT COLLATE NOCASE DEFAULT '',
    Password TEXT COLLATE NOCASE DEFAULT '',
    Versi TEXT COLLATE NOCASE DEFAULT ''
);

-- Seventeen columns in the order of ProfileWajibPajak.InsertProfile (its INSERT has no column list).
CREATE TABLE TbProfile (
    npwp TEXT COLLATE NOCASE DEFAULT '',
    nama TEXT COLLATE NOCASE DEFAULT '',
    telp TEXT COLLATE NOCASE DEFAULT '',
    fax TEXT COLLATE NOCASE DEFAULT '',
    alamat TEXT COLLATE NOCASE DEFAULT '',
    kota TEXT COLLATE NOCASE DEFAULT '',
    kodepos TEXT COLLATE NOCASE DEFAULT '',
    npwpspt TEXT COLLATE NOCASE DEFAULT '',
    namaspt TEXT COLLATE NOCASE DEFAULT '',
    npwpkuasa TEXT COLLATE NOCASE DEFAULT '',
    namakuasa TEXT COLLATE NOCASE DEFAULT '',
    npwpbp TEXT COLLATE NOCASE DEFAULT '',
    namabp TEXT COLLATE NOCASE DEFAULT '',
    kodeid TEXT COLLATE NOCASE DEFAULT '',
    nomoridentitas TEXT COLLATE NOCASE DEFAULT '',
    namakpp TEXT COLLATE NOCASE DEFAULT '',
    jabatanbp TEXT COLLATE NOCASE DEFAULT ''
);

CREATE TABLE TbHeaderSpt (
    IdSpt INTEGER PRIMARY KEY AUTOINCREMENT,
    ThnPjk INTEGER DEFAULT 0,
    MasaPjk INTEGER DEFAULT 0,
    RevNo INTEGER DEFAULT 0,
    JnsSpt INTEGER DEFAULT 0,
    FgCsv INTEGER DEFAULT 0,
    FgDelete INTEGER DEFAULT 0
);

CREATE TABLE TbLawanTransaksi (
    Npwp TEXT COLLATE NOCASE PRIMARY KEY,
    Nama TEXT COLLATE NOCASE DEFAULT '',
    Alamat TEXT COLLATE NOCASE DEFAULT '',
    KodeId INTEGER DEFAULT 0,
    NomorIdentitas TEXT COLLATE NOCASE DEFAULT ''
);

CREATE TABLE TbSsp (
    IdSsp INTEGER PRIMARY KEY AUTOINCREMENT,
    IdSpt INTEGER DEFAULT 0,
    TglSsp TEXT COLLATE NOCASE DEFAULT '',
    Kap TEXT COLLATE NOCASE DEFAULT '',
    Kjs TEXT COLLATE NOCASE DEFAULT '',
    Jumlah DOUBLE DEFAULT 0,
    Ntpn TEXT COLLATE NOCASE DEFAULT ''
);

CREATE TABLE TbPbk (
    IdPbk INTEGER PRIMARY KEY AUTOINCREMENT,
    IdSpt INTEGER DEFAULT 0,
    TanggalPbk TEXT COLLATE NOCASE DEFAULT '',
    NomorPbk TEXT COLLATE NOCASE DEFAULT '',
    JumlahPbk DOUBLE DEFAULT 0
);

CREATE TABLE TbRefSsp (
    Kap TEXT COLLATE NOCASE DEFAULT '',
    Kjs TEXT COLLATE NOCASE DEFAULT '',
    Uraian TEXT COLLATE NOCASE DEFAULT ''
);

CREATE TABLE TbRefKodeIdentitas (
    IdKode INTEGER PRIMARY KEY,
    NamaIdentitas TEXT COLLATE NOCASE DEFAULT ''
);

-- Rates in percent, one row; Utility > Setting > Tarif changes them.
CREATE TABLE TbPPh42RefTarif (
    Undian DOUBLE DEFAULT 0,
    BungaDeposito DOUBLE DEFAULT 0,
    SahamPendiri DOUBLE DEFAULT 0,
    SahamBukanPendiri DOUBLE DEFAULT 0,
    SewaTanah DOUBLE DEFAULT 0,
    JaskonPelaksanaKecil DOUBLE DEFAULT 0,
    JaskonPelaksanaNonKualifikasi DOUBLE DEFAULT 0,
    JaskonPelaksanaLainnya DOUBLE DEFAULT 0,
    JaskonPerencana DOUBLE DEFAULT 0,
    JaskonPerencanaNonKualifikasi DOUBLE DEFAULT 0,
    BungaDiskonto DOUBLE DEFAULT 0,
    Koperasi DOUBLE DEFAULT 0,
    Derivatif DOUBLE DEFAULT 0,
    Deviden DOUBLE DEFAULT 0,
    PP23 DOUBLE DEFAULT 0
);

CREATE TABLE TbPPh42RefFormulir (
    IdFormulir INTEGER PRIMARY KEY,
    NamaFormulir TEXT COLLATE NOCASE DEFAULT ''
);

CREATE TABLE TbPPh42RefJenisPenghasilan (
    IdJenisPenghasilan INTEGER PRIMARY KEY,
    IdFormulir INTEGER DEFAULT 0,
    Uraian TEXT COLLATE NOCASE DEFAULT ''
);

-- IdSpt is the header's id, given by the code. A73, A75 and A76 are whole numbers until the patch.
CREATE TABLE TbPPh42IndukSpt (
    IdSpt INTEGER PRIMARY KEY,
    Npwp TEXT COLLATE NOCASE DEFAULT '',
    Nama TEXT COLLATE NOCASE DEFAULT '',
    KodeId INTEGER DEFAULT 0,
    NomorId TEXT COLLATE NOCASE DEFAULT '',
    Alamat TEXT COLLATE NOCASE DEFAULT '',
    A1 DOUBLE DEFAULT 0,
    A2 DOUBLE DEFAULT 0,
    A3 DOUBLE DEFAULT 0,
    A4 DOUBLE DEFAULT 0,
    A5 DOUBLE DEFAULT 0,
    A6 DOUBLE DEFAULT 0,
    A7 DOUBLE DEFAULT 0,
    A8 DOUBLE DEFAULT 0,
    A9 DOUBLE DEFAULT 0,
    A10 DOUBLE DEFAULT 0,
    A11 DOUBLE DEFAULT 0,
    A12 DOUBLE DEFAULT 0,
    A13 DOUBLE DEFAULT 0,
    A14 DOUBLE DEFAULT 0,
    A15 DOUBLE DEFAULT 0,
    A16 DOUBLE DEFAULT 0,
    A17 DOUBLE DEFAULT 0,
    A18 DOUBLE DEFAULT 0,
    A19 DOUBLE DEFAULT 0,
    A20 DOUBLE DEFAULT 0,
    A21 DOUBLE DEFAULT 0,
    A22 DOUBLE DEFAULT 0,
    A23 DOUBLE DEFAULT 0,
    A24 DOUBLE DEFAULT 0,
    A25 DOUBLE DEFAULT 0,
    A26 DOUBLE DEFAULT 0,
    A27 DOUBLE DEFAULT 0,
    A28 DOUBLE DEFAULT 0,
    A29 DOUBLE DEFAULT 0,
    A30 DOUBLE DEFAULT 0,
    A31 DOUBLE DEFAULT 0,
    A32 DOUBLE DEFAULT 0,
    A33 DOUBLE DEFAULT 0,
    A34 DOUBLE DEFAULT 0,
    A35 DOUBLE DEFAULT 0,
    A36 DOUBLE DEFAULT 0,
    A37 DOUBLE DEFAULT 0,
    A38 DOUBLE DEFAULT 0,
    A39 DOUBLE DEFAULT 0,
    A40 DOUBLE DEFAULT 0,
    A41 DOUBLE DEFAULT 0,
    A42 DOUBLE DEFAULT 0,
    A43 DOUBLE DEFAULT 0,
    A44 DOUBLE DEFAULT 0,
    A45 DOUBLE DEFAULT 0,
    A46 DOUBLE DEFAULT 0,
    A47 DOUBLE DEFAULT 0,
    A48 DOUBLE DEFAULT 0,
    A49 DOUBLE DEFAULT 0,
    A50 DOUBLE DEFAULT 0,
    A51 DOUBLE DEFAULT 0,
    A52 DOUBLE DEFAULT 0,
    A53 DOUBLE DEFAULT 0,
    A54 DOUBLE DEFAULT 0,
    A55 DOUBLE DEFAULT 0,
    A56 DOUBLE DEFAULT 0,
    A57 DOUBLE DEFAULT 0,
    A58 TEXT COLLATE NOCASE DEFAULT '',
    A59 DOUBLE DEFAULT 0,
    A60 DOUBLE DEFAULT 0,
    A61 DOUBLE DEFAULT 0,
    A62 TEXT COLLATE NOCASE DEFAULT '',
    A63 DOUBLE DEFAULT 0,
    A64 DOUBLE DEFAULT 0,
    A65 DOUBLE DEFAULT 0,
    A66 TEXT COLLATE NOCASE DEFAULT '',
    A67 DOUBLE DEFAULT 0,
    A68 DOUBLE DEFAULT 0,
    A69 DOUBLE DEFAULT 0,
    A70 DOUBLE DEFAULT 0,
    A71 DOUBLE DEFAULT 0,
    A72 INTEGER DEFAULT 0,
    A73 INTEGER DEFAULT 0,
    A74 INTEGER DEFAULT 0,
    A75 INTEGER DEFAULT 0,
    A76 INTEGER DEFAULT 0,
    A77 INTEGER DEFAULT 0,
    A78 DOUBLE DEFAULT 0,
    A79 DOUBLE DEFAULT 0,
    A80 DOUBLE DEFAULT 0,
    A81 DOUBLE DEFAULT 0,
    A82 DOUBLE DEFAULT 0,
    A83 DOUBLE DEFAULT 0,
    A84 DOUBLE DEFAULT 0,
    A85 DOUBLE DEFAULT 0,
    A86 DOUBLE DEFAULT 0,
    A87 INTEGER DEFAULT 0,
    A88 INTEGER DEFAULT 0,
    A89 TEXT COLLATE NOCASE DEFAULT '',
    A90 TEXT COLLATE NOCASE DEFAULT '',
    A91 TEXT COLLATE NOCASE DEFAULT ''
);

CREATE TABLE TbPPh42LampiranSpt (
    IdLampiran INTEGER PRIMARY KEY AUTOINCREMENT,
    IdSpt INTEGER DEFAULT 0,
    IdFormulir INTEGER DEFAULT 0,
    A1 DOUBLE DEFAULT 0,
    A2 DOUBLE DEFAULT 0
);

CREATE TABLE TbPPh42LampiranSptDepositoDtl (
    IdLampiranDetil INTEGER PRIMARY KEY AUTOINCREMENT,
    IdLampiran INTEGER DEFAULT 0,
    IdJenisPenghasilan INTEGER DEFAULT 0,
    JumlahNasabah DOUBLE DEFAULT 0,
    NilaiObjekPajak DOUBLE DEFAULT 0,
    PPh DOUBLE DEFAULT 0
);

CREATE TABLE TbPPh42BuktiPotongA (
    IdBp INTEGER PRIMARY KEY AUTOINCREMENT,
    IdLampiran INTEGER DEFAULT 0,
    IdFormulir INTEGER DEFAULT 0,
    Npwp TEXT COLLATE NOCASE DEFAULT '',
    KodeId INTEGER DEFAULT 0,
    NomorIdentitas TEXT COLLATE NOCASE DEFAULT '',
    Nama TEXT COLLATE NOCASE DEFAULT '',
    Alamat TEXT COLLATE NOCASE DEFAULT '',
    Nop TEXT COLLATE NOCASE DEFAULT '',
    Lokasi TEXT COLLATE NOCASE DEFAULT '',
    JumlahBruto DOUBLE DEFAULT 0,
    JumlahPPh DOUBLE DEFAULT 0,
    Nomor TEXT COLLATE NOCASE DEFAULT '',
    Tanggal TEXT COLLATE NOCASE DEFAULT '',
    NpwpPemotong TEXT COLLATE NOCASE DEFAULT '',
    NamaPemotong TEXT COLLATE NOCASE DEFAULT '',
    FgActive INTEGER DEFAULT 0,
    FgDelete INTEGER DEFAULT 0
);

CREATE TABLE TbPPh42DetilBuktiPotongA (
    IdDetilBp INTEGER PRIMARY KEY AUTOINCREMENT,
    IdBp INTEGER DEFAULT 0,
    IdJenisPenghasilan INTEGER DEFAULT 0,
    Uraian TEXT COLLATE NOCASE DEFAULT '',
    Bruto DOUBLE DEFAULT 0,
    Tarif DOUBLE DEFAULT 0,
    PPh DOUBLE DEFAULT 0,
    Opsi TEXT COLLATE NOCASE DEFAULT ''
);

CREATE TABLE TbPPh42BuktiPotongB (
    IdBp INTEGER PRIMARY KEY AUTOINCREMENT,
    IdLampiran INTEGER DEFAULT 0,
    IdFormulir INTEGER DEFAULT 0,
    Npwp TEXT COLLATE NOCASE DEFAULT '',
    KodeId INTEGER DEFAULT 0,
    NomorIdentitas TEXT COLLATE NOCASE DEFAULT '',
    Nama TEXT COLLATE NOCASE DEFAULT '',
    Alamat TEXT COLLATE NOCASE DEFAULT '',
    NamaObligasi TEXT COLLATE NOCASE DEFAULT '',
    JumlahNilai DOUBLE DEFAULT 0,
    NomorSeri TEXT COLLATE NOCASE DEFAULT '',
    TingkatBunga DOUBLE DEFAULT 0,
    TanggalJatuhTempo TEXT COLLATE NOCASE DEFAULT '',
    TanggalPerolehan TEXT COLLATE NOCASE DEFAULT '',
    TanggalPenjualan TEXT COLLATE NOCASE DEFAULT '',
    JumlahHargaPerolehan DOUBLE DEFAULT 0,
    JumlahHargaJual DOUBLE DEFAULT 0,
    Diskonto DOUBLE DEFAULT 0,
    Bunga DOUBLE DEFAULT 0,
    JumlahBruto DOUBLE DEFAULT 0,
    Tarif DOUBLE DEFAULT 0,
    JumlahPPh DOUBLE DEFAULT 0,
    Nomor TEXT COLLATE NOCASE DEFAULT '',
    Tanggal TEXT COLLATE NOCASE DEFAULT '',
    NpwpPemotong TEXT COLLATE NOCASE DEFAULT '',
    NamaPemotong TEXT COLLATE NOCASE DEFAULT '',
    FgActive INTEGER DEFAULT 0,
    FgDelete INTEGER DEFAULT 0
);

-- Reference rows

INSERT INTO TbUsers (username, Password, Versi) VALUES ('admin', 'admin', '1.0.0');

INSERT INTO TbPPh42RefTarif (Undian, BungaDeposito, SahamPendiri, SahamBukanPendiri, SewaTanah,
    JaskonPelaksanaKecil, JaskonPelaksanaNonKualifikasi, JaskonPelaksanaLainnya, JaskonPerencana,
    JaskonPerencanaNonKualifikasi, BungaDiskonto, Koperasi, Derivatif, Deviden, PP23)
VALUES (25, 20, 0.5, 0.1, 10, 2, 4, 3, 4, 6, 15, 10, 2.5, 10, 0.5);

INSERT INTO TbPPh42RefFormulir (IdFormulir, NamaFormulir) VALUES
    (4, 'Hadiah Undian'),
    (5, 'Bunga Deposito / Tabungan, Diskonto SBI, Jasa Giro'),
    (6, 'Penghasilan Dari Transaksi Penjualan Saham Yang Diperdagangkan Di Bursa Efek'),
    (7, 'Penghasilan Dari Persewaan Tanah dan/atau Bangunan'),
    (8, 'Penghasilan Dari Usaha Jasa Konstruksi'),
    (9, 'Bunga dan/atau Diskonto Obligasi dan Surat Berharga Negara'),
    (10, 'Bunga Simpanan Koperasi Yang Dibayarkan Oleh Koperasi Kepada Anggota Koperasi Orang Pribadi'),
    (11, 'Deviden Yang Diterima atau Diperoleh Wajib Pajak Orang Pribadi Dalam Negeri'),
    (12, 'Pengalihan Hak Atas Tanah / Bangunan'),
    (14, 'Penghasilan Dari Persewaan Tanah dan/atau Bangunan (Meyetor Sendiri)'),
    (15, 'Penghasilan Dari Usaha Jasa Konstruksi (Menyetor Sendiri)'),
    (16, 'Penghasilan Dari Usaha yang Diterima / Diperoleh Wajib Pajak yang Memiliki Peredaran Bruto Tertentu');

INSERT INTO TbRefSsp (Kap, Kjs, Uraian) VALUES
    ('411128', '199', 'Pembayaran Sebelum Diterbitkan Surat Ketetapan Pajak'),
    ('411128', '300', 'Surat Tagihan Pajak (STP)'),
    ('411128', '310', 'Surat Ketetapan Pajak Kurang Bayar (SKPKB)'),
    ('411128', '320', 'Surat Ketetapan Pajak Kurang Bayar Tambahan (SKPKBT)');

COMMIT;
