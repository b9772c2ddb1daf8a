-- The admission-plan screens (frmESS_PhuongAn_XetTuyenSinh, frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan):
-- what their admission runs and lists need beyond the tables the first commit's SQL names.
SET search_path = dbo, public;

-- A result row names its candidate three ways: ID_thi_sinh (the school-record row TS_HS_Xettuyenhocba.ID,
-- which the lists, the import and the displacement in DeQui_XetTuyen join on), ID_thi_sinh_PA (the
-- applicant file TS_HoSoThiSinh.ID_thi_sinh, which the quota run's "not yet admitted" test reads) and
-- Ma_ho_so (the register code that links the two: TS_HS_Xettuyenhocba.ID_Register = TS_HoSoThiSinh.Ma_ho_so).
-- The runs write one or two of them (the quota passes ID_thi_sinh_PA and Ma_ho_so, the displacement and
-- the cutoff runs ID_thi_sinh); the row is completed here from the register code, so that every reader
-- finds the candidate.
CREATE OR REPLACE FUNCTION dbo.TS_PhuongAn_TuyenSinh_ChiTiet_Ma() RETURNS trigger LANGUAGE plpgsql AS $$
BEGIN
    IF NEW.Ma_ho_so IS NULL AND NEW.ID_thi_sinh IS NOT NULL THEN
        SELECT ID_Register INTO NEW.Ma_ho_so FROM dbo.TS_HS_Xettuyenhocba WHERE ID = NEW.ID_thi_sinh;
    END IF;
    IF NEW.Ma_ho_so IS NULL AND NEW.ID_thi_sinh_PA IS NOT NULL THEN
        SELECT Ma_ho_so INTO NEW.Ma_ho_so FROM dbo.TS_HoSoThiSinh WHERE ID_thi_sinh = NEW.ID_thi_sinh_PA;
    END IF;
    IF NEW.ID_thi_sinh IS NULL AND NEW.Ma_ho_so IS NOT NULL THEN
        SELECT ID INTO NEW.ID_thi_sinh FROM dbo.TS_HS_Xettuyenhocba WHERE ID_Register = NEW.Ma_ho_so ORDER BY ID LIMIT 1;
    END IF;
    IF NEW.ID_thi_sinh_PA IS NULL AND NEW.Ma_ho_so IS NOT NULL THEN
        SELECT ID_thi_sinh INTO NEW.ID_thi_sinh_PA FROM dbo.TS_HoSoThiSinh WHERE Ma_ho_so = NEW.Ma_ho_so ORDER BY ID_thi_sinh LIMIT 1;
    END IF;
    RETURN NEW;
END $$;

CREATE OR REPLACE TRIGGER TS_PhuongAn_TuyenSinh_ChiTiet_Ma BEFORE INSERT ON dbo.TS_PhuongAn_TuyenSinh_ChiTiet
    FOR EACH ROW EXECUTE FUNCTION dbo.TS_PhuongAn_TuyenSinh_ChiTiet_Ma();
