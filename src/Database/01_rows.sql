-- The rows the jobs need to start: the signed-in user with its rights, and the lookups
-- that no screen of this module fills. No demo data.
set search_path = dbo;

insert into dbo.SYS_NguoiDung (UserName, FullName, ID_dv) values ('admin', 'Quản trị hệ thống', 1);
insert into dbo.SYS_NguoiDung_Quyen (UserID, ID_chuc_nang, Them, Sua, Xoa)
    select UserID, 0, true, true, true from dbo.SYS_NguoiDung where UserName = 'admin';

-- Training systems.
insert into dbo.dmHe (ID_he, Ten_he, isDoi_tuong_SDH) values
    (1, 'Đại học chính quy', false),
    (2, 'Sau đại học', true);

-- Admission areas with their bonus points.
insert into dbo.STU_KhuVuc (ID_kv, Ma_kv, Ten_kv, Diem_khu_vuc) values
    (1, 'KV1', 'Khu vực 1', 0.75),
    (2, 'KV2-NT', 'Khu vực 2 nông thôn', 0.5),
    (3, 'KV2', 'Khu vực 2', 0.25),
    (4, 'KV3', 'Khu vực 3', 0);

-- Priority groups with their bonus points.
insert into dbo.TS_DH_DoiTuongUuTien (ID, Ky_hieu, Ten_doi_tuong, Diem_uu_tien) values
    (1, '01', 'Đối tượng 01', 2), (2, '02', 'Đối tượng 02', 2), (3, '03', 'Đối tượng 03', 2),
    (4, '04', 'Đối tượng 04', 2), (5, '05', 'Đối tượng 05', 1), (6, '06', 'Đối tượng 06', 1),
    (7, '07', 'Đối tượng 07', 1);

-- Academic and conduct grades.
insert into dbo.TS_DH_xeploaihocluc (ID, Hoc_luc) values
    (1, 'Giỏi'), (2, 'Khá'), (3, 'Trung bình'), (4, 'Yếu'), (5, 'Kém');
insert into dbo.TS_DH_xeploaihanhkiem (ID, Hanh_kiem) values
    (1, 'Tốt'), (2, 'Khá'), (3, 'Trung bình'), (4, 'Yếu');

-- Explicit IDs above: move the identity counters past them.
select setval(pg_get_serial_sequence('dbo.dmhe', 'id_he'), 3, false),
       setval(pg_get_serial_sequence('dbo.stu_khuvuc', 'id_kv'), 5, false),
       setval(pg_get_serial_sequence('dbo.ts_dh_doituonguutien', 'id'), 8, false),
       setval(pg_get_serial_sequence('dbo.ts_dh_xeploaihocluc', 'id'), 6, false),
       setval(pg_get_serial_sequence('dbo.ts_dh_xeploaihanhkiem', 'id'), 5, false);
