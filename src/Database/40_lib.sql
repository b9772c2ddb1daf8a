-- Columns the lib classes (lib/ESS.Bussines: Lop_Bussines, DanhSachThiSinh_Bussines, LopBSKT_Bussines,
-- DanhSachLop_Bussines, DanhMuc_Bussines.Lib) read and write that the other schema files lack
-- (the exam tables' columns are in 50_exam.sql). Each statement can run again.
SET search_path = dbo, public;

-- A round's exam sitting number: the round trees show a round as "Đợt thi: N"; a new round is sitting 1.
ALTER TABLE dbo.TS_DotTuyenSinh ADD COLUMN IF NOT EXISTS Dot_thi int;
ALTER TABLE dbo.TS_DotTuyenSinh ALTER COLUMN Dot_thi SET DEFAULT 1;

-- Record details the exam-score summary prints (postgraduate candidates: birthplace, workplace, degree, post,
-- the reason for a foreign-language exemption).
ALTER TABLE dbo.TS_HoSoThiSinh ADD COLUMN IF NOT EXISTS Noi_sinh citext;
ALTER TABLE dbo.TS_HoSoThiSinh ADD COLUMN IF NOT EXISTS Co_quan_cong_tac citext;
ALTER TABLE dbo.TS_HoSoThiSinh ADD COLUMN IF NOT EXISTS Dia_chi_co_quan citext;
ALTER TABLE dbo.TS_HoSoThiSinh ADD COLUMN IF NOT EXISTS Ten_trinh_do citext;
ALTER TABLE dbo.TS_HoSoThiSinh ADD COLUMN IF NOT EXISTS Chuc_vu citext;
ALTER TABLE dbo.TS_HoSoThiSinh ADD COLUMN IF NOT EXISTS Ten_doi_tuong_NN citext;

-- The admission year of a student record made from an admitted candidate.
ALTER TABLE dbo.STU_HoSoSinhVien ADD COLUMN IF NOT EXISTS Nam_tuyen_sinh int;
