-- The BSKT classes (class-opening screen frmMoLopVaPhanPhong): what Scheduling_TC_Bussines needs
-- beyond the tables the first commit's SQL names.
SET search_path = dbo, public;

-- A class's planned size ("Sĩ số", edited on the class grid and saved with "Lưu").
ALTER TABLE dbo.BSKT_Lop ADD COLUMN IF NOT EXISTS Si_so int;

-- The department of a course (the teacher panel shows the focused course's department's teachers).
ALTER TABLE dbo.dmMonHoc ADD COLUMN IF NOT EXISTS ID_bm int;
ALTER TABLE dbo.PLAN_GiaoVien ADD COLUMN IF NOT EXISTS ID_bm int;

-- The log viewer (frmESS_TraLog) lists the entries of this module, subsystem 32; SaveLog leaves the
-- subsystem out, so the entries it writes carry the module's number by default.
ALTER TABLE dbo.SYS_SuKienNguoiDung ALTER COLUMN ID_phan_he SET DEFAULT 32;
