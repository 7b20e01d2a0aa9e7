-- Schema of the obtetra database (SQL Server). Run it once on an empty database, e.g.
-- sqlcmd -S <server> -d obtetra -i obtetra.sql. The SQL Server stand-in (stubs/SqlServer) runs it on SQLite.

CREATE TABLE dbo.cha (
    ma nvarchar(50) NOT NULL CONSTRAINT UQ_cha_ma UNIQUE,
    ten nvarchar(500) NULL,
    ngay smalldatetime NULL,
    gia decimal(18,0) NULL,
    id decimal(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE dbo.con (
    ma nvarchar(50) NOT NULL CONSTRAINT FK_con_cha REFERENCES dbo.cha (ma),
    ten nvarchar(500) NULL,
    ngay smalldatetime NULL,
    gia decimal(18,0) NULL,
    id decimal(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE dbo.con_copy (
    ma nvarchar(50) NOT NULL REFERENCES dbo.cha (ma),
    ten nvarchar(500) NULL,
    ngay smalldatetime NULL,
    id decimal(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    gia_1 decimal(18,0) NULL
)
GO

CREATE TABLE dbo.dmkhachhang (
    ma nvarchar(50) NOT NULL,
    ten nvarchar(500) NOT NULL,
    mataikhoan nvarchar(50) NULL,
    diachi nvarchar(500) NULL,
    maduong nvarchar(50) NULL,
    maphuong nvarchar(50) NULL,
    maquan nvarchar(50) NULL,
    phanloai nvarchar(50) NULL,
    loaikh nvarchar(50) NULL,
    ghichu nvarchar(500) NULL,
    manhomkh nvarchar(50) NULL,
    machinhanh nvarchar(50) NULL,
    dienthoai nvarchar(500) NULL,
    masothue nvarchar(50) NULL,
    tentat nvarchar(500) NULL,
    matinh nvarchar(50) NULL,
    tenkhuynhiemchi nvarchar(500) NULL,
    daidien1 nvarchar(500) NULL,
    chucvu1 nvarchar(500) NULL,
    dienthoai1 nvarchar(500) NULL,
    daidien2 nvarchar(500) NULL,
    chucvu2 nvarchar(500) NULL,
    dienthoai2 nvarchar(500) NULL,
    maquocgia nvarchar(50) NULL,
    makhuvuc nvarchar(50) NULL,
    makhcaptren nvarchar(50) NULL,
    hanmuctindung decimal(18,0) NULL,
    hanthanhtoan int NULL,
    loaihinhkd nvarchar(50) NULL,
    ngayphatsinhgd smalldatetime NULL,
    ngaythanhlap smalldatetime NULL,
    nganhnghekd nvarchar(50) NULL,
    fax nvarchar(500) NULL,
    macu nvarchar(50) NULL,
    banggia nvarchar(50) NULL,
    chietkhau decimal(18,0) NULL,
    giamgia decimal(18,0) NULL,
    diachigiaohang nvarchar(500) NULL,
    loaivitri nvarchar(50) NULL,
    loaietc nvarchar(50) NULL,
    chinhanh nvarchar(50) NULL,
    tinhtrang nvarchar(50) NULL,
    id decimal(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
