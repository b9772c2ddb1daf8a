-- The dbo functions and stored procedures the program's SQL calls, made in PostgreSQL.
-- Name and code lookups compare without regard to case and surrounding spaces (SQL Server's collation),
-- and return NULL when nothing matches (the callers wrap them in isnull(..., 0)).
set search_path = dbo;

-- SplitString(list, sep): the list's items in their order, as column ID_ (callers compare it with int IDs
-- and number the rows with ROW_NUMBER() OVER (ORDER BY (SELECT NULL))).
create function dbo.SplitString(list text, sep text)
returns table (ID_ int) language sql immutable as $$
    select nullif(trim(item), '')::int
      from unnest(string_to_array(list, sep)) with ordinality as t(item, n)
     where trim(item) <> ''
     order by n
$$;

-- Subject combination ID from its code (TS_DH_Tohopmon.To_hop_mon, e.g. 'A00').
create function dbo.Get_ID_ToHop(code text) returns int language sql stable as $$
    select ID from dbo.TS_DH_Tohopmon where To_hop_mon = trim(code)::citext order by ID limit 1
$$;

-- 'HHmmss' code (Gio_bat_dau_code / Gio_ket_thuc_code) -> a date-time on SQL Server's day 0, 1900-01-01
-- (the value the screens' HH:mm time editors take).
create function dbo.ConvertToTimeSpan(code text) returns timestamp language sql immutable as $$
    select case when coalesce(trim(code), '') = '' then null
                else date '1900-01-01' + make_time(substr(lpad(trim(code), 6, '0'), 1, 2)::int,
                               substr(lpad(trim(code), 6, '0'), 3, 2)::int,
                               substr(lpad(trim(code), 6, '0'), 5, 2)::int) end
$$;

-- 'HHmmss' code -> 'HH:mm'.
create function dbo.FormatTimeSpanString(code text) returns text language sql immutable as $$
    select case when coalesce(trim(code), '') = '' then null
                else substr(lpad(trim(code), 6, '0'), 1, 2) || ':' || substr(lpad(trim(code), 6, '0'), 3, 2) end
$$;

-- Given name: the last word of a Vietnamese full name (used for sorting by name).
create function dbo.getName(full_name text) returns citext language sql immutable as $$
    select regexp_replace(trim(full_name), '^.*\s', '')::citext
$$;

create function dbo.Get_Ten_truong(code text) returns citext language sql stable as $$
    select Ten_truong from dbo.DM_TruongTHPT where Ma_truong = trim(code)::citext limit 1
$$;

-- Province ID from its code.
create function dbo.Get_ID_Tinh(code text) returns int language sql stable as $$
    select ID_tinh from dbo.DM_Tinh where Ma_tinh = trim(code)::citext limit 1
$$;

create function dbo.GET_ID_Tinh_TuTenTinh(name text) returns int language sql stable as $$
    select ID_tinh from dbo.DM_Tinh where Ten_tinh = trim(name)::citext limit 1
$$;

create function dbo.GET_ID_dan_toc_TuTenDanToc(name text) returns int language sql stable as $$
    select ID_dan_toc from dbo.STU_DanToc where Dan_toc = trim(name)::citext limit 1
$$;

create function dbo.GET_ID_huyen_TuTenHuyen(name text) returns int language sql stable as $$
    select ID_huyen from dbo.DM_Huyen where Ten_huyen = trim(name)::citext limit 1
$$;

-- Province code from its name.
create function dbo.Get_Ma_Tinh(name text) returns citext language sql stable as $$
    select Ma_tinh from dbo.DM_Tinh where Ten_tinh = trim(name)::citext limit 1
$$;

-- Area (khu vực) ID from its code, e.g. 'KV1'.
create function dbo.GET_ID_KV_TuMaKhuVuc(code text) returns int language sql stable as $$
    select ID_kv from dbo.STU_KhuVuc where Ma_kv = trim(code)::citext limit 1
$$;

create function dbo.GET_ID_hoc_luc_TuHocLuc(txt text) returns int language sql stable as $$
    select ID from dbo.TS_DH_xeploaihocluc where Hoc_luc = trim(txt)::citext limit 1
$$;

-- Conduct (hạnh kiểm) ID from its text.
create function dbo.GET_ID_KV_TuHanhKiem(txt text) returns int language sql stable as $$
    select ID from dbo.TS_DH_xeploaihanhkiem where Hanh_kiem = trim(txt)::citext limit 1
$$;

-- Area bonus points from the area code.
create function dbo.GET_Diem_KV_TuMaKhuVuc(code text) returns double precision language sql stable as $$
    select Diem_khu_vuc from dbo.STU_KhuVuc where Ma_kv = trim(code)::citext limit 1
$$;

-- Priority-group bonus points from the group's symbol, e.g. '01'.
create function dbo.GET_Diem_DoiTuong_TuKyHieu(sym text) returns double precision language sql stable as $$
    select Diem_uu_tien from dbo.TS_DH_DoiTuongUuTien where Ky_hieu = trim(sym)::citext limit 1
$$;

-- Stored procedures, called through ESSConnect.Connect.SelectTableSP (SELECT * FROM dbo.name(params)).
create function dbo.PLAN_GiaoVien_SelectAll()
returns setof dbo.PLAN_GiaoVien language sql stable as $$
    select * from dbo.PLAN_GiaoVien order by Ho_ten
$$;

-- The round's supplementary classes, with the subject, system and majors each class serves.
create function dbo.BSKT_Lop_Load_TongHop_ByDot(p_ID_dot_tuyen int)
returns table (ID_lop_bskt int, Ten_lop_bskt citext, ID_mon_bskt int, ID_mon int, ID_he int,
               ID_chuyen_nganhs citext, ID_cb int, ID_phong int, Huy_lop boolean)
language sql stable as $$
    select l.ID_lop_bskt, l.Ten_lop_hp, l.ID_mon_bskt, m.ID_mon, d.ID_he,
           l.ID_chuyen_nganhs, l.ID_cb, l.ID_phong, l.Huy_lop
      from dbo.BSKT_Lop l
      join dbo.BSKT_Mon m on m.ID_mon_bskt = l.ID_mon_bskt
      left join dbo.TS_DotTuyenSinh d on d.ID_dot_tuyen = m.ID_dot_tuyen
     where m.ID_dot_tuyen = p_ID_dot_tuyen
     order by l.Ten_lop_hp
$$;
