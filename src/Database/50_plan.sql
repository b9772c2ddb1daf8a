-- The yearly BSKT plan (course-plan and timetable screens): what the plan classes in lib/ need beyond
-- the tables the first commit's SQL names.
SET search_path = dbo, public;

-- A plan belongs to one round and one school year, and can be locked.
ALTER TABLE dbo.BSKT_KeHoachNam ADD COLUMN IF NOT EXISTS Nam_hoc citext;
ALTER TABLE dbo.BSKT_KeHoachNam ADD COLUMN IF NOT EXISTS Khoa boolean NOT NULL DEFAULT false;

-- A plan course: a course of the round for one major, with its teacher, room and periods per week.
ALTER TABLE dbo.BSKT_KeHoachMon ADD COLUMN IF NOT EXISTS ID_kh int;
ALTER TABLE dbo.BSKT_KeHoachMon ADD COLUMN IF NOT EXISTS ID_he int;
ALTER TABLE dbo.BSKT_KeHoachMon ADD COLUMN IF NOT EXISTS ID_chuyen_nganh int;
ALTER TABLE dbo.BSKT_KeHoachMon ADD COLUMN IF NOT EXISTS ID_cb int;
ALTER TABLE dbo.BSKT_KeHoachMon ADD COLUMN IF NOT EXISTS ID_phong int;
ALTER TABLE dbo.BSKT_KeHoachMon ADD COLUMN IF NOT EXISTS So_tiet_ly_thuyet int DEFAULT 0;
ALTER TABLE dbo.BSKT_KeHoachMon ADD COLUMN IF NOT EXISTS So_tiet_thuc_hanh int DEFAULT 0;

-- The periods of a plan course in one week of its plan.
CREATE TABLE IF NOT EXISTS dbo.BSKT_KeHoachMonChiTiet (
    ID_kh_mon int NOT NULL,
    ID_kh_tuan int NOT NULL,
    So_tiet_ly_thuyet int NOT NULL DEFAULT 0,
    So_tiet_thuc_hanh int NOT NULL DEFAULT 0,
    PRIMARY KEY (ID_kh_mon, ID_kh_tuan)
);

-- The department of a course and of a teacher (the side panel shows the course's department's teachers).
ALTER TABLE dbo.dmMonHoc ADD COLUMN IF NOT EXISTS ID_bm int;
ALTER TABLE dbo.PLAN_GiaoVien ADD COLUMN IF NOT EXISTS ID_bm int;
