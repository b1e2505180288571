-- Stand-in for ORCA's PostgreSQL database (database orca): the four patient tables with only the
-- columns this program reads and the stand-in API server writes, and a few made-up patients.
-- Dates are ORCA's 8-digit text; 99999999 is an open end. hospnum 1 is the clinic.
CREATE TABLE tbl_ptnum (
    hospnum   integer NOT NULL,
    ptid      bigint  NOT NULL,
    ptnum     text NOT NULL,
    PRIMARY KEY (hospnum, ptid),
    UNIQUE (hospnum, ptnum)
);

CREATE TABLE tbl_ptinf (
    hospnum    integer NOT NULL,
    ptid       bigint  NOT NULL,
    kananame   text NOT NULL DEFAULT '',
    name       text NOT NULL DEFAULT '',
    sex        text NOT NULL DEFAULT '',
    birthday   text NOT NULL DEFAULT '',
    home_post  text NOT NULL DEFAULT '',
    home_adrs  text NOT NULL DEFAULT '',
    home_banti text NOT NULL DEFAULT '',
    home_tel1  text NOT NULL DEFAULT '',
    home_tel2  text NOT NULL DEFAULT '',
    setainusi  text NOT NULL DEFAULT '',
    zokugara   text NOT NULL DEFAULT '',
    job        text NOT NULL DEFAULT '',
    keitai_tel text NOT NULL DEFAULT '',
    fax        text NOT NULL DEFAULT '',
    email      text NOT NULL DEFAULT '',
    PRIMARY KEY (hospnum, ptid)
);

CREATE TABLE tbl_pthkninf (
    hospnum     integer NOT NULL,
    ptid        bigint  NOT NULL,
    hknid       integer NOT NULL,
    hknnum      text NOT NULL DEFAULT '',
    hknjanum    text NOT NULL DEFAULT '',
    kigo        text NOT NULL DEFAULT '',
    num         text NOT NULL DEFAULT '',
    honkzkkbn   text NOT NULL DEFAULT '',
    hihknjaname text NOT NULL DEFAULT '',
    skkgetymd   text NOT NULL DEFAULT '',
    tekstymd    text NOT NULL DEFAULT '',
    tekedymd    text NOT NULL DEFAULT '99999999',
    PRIMARY KEY (hospnum, ptid, hknid)
);

CREATE TABLE tbl_ptkohinf (
    hospnum   integer NOT NULL,
    ptid      bigint  NOT NULL,
    kohid     integer NOT NULL,
    kohnum    text NOT NULL DEFAULT '',
    ftnjanum  text NOT NULL DEFAULT '',
    jkysnum   text NOT NULL DEFAULT '',
    tekstymd  text NOT NULL DEFAULT '',
    tekedymd  text NOT NULL DEFAULT '99999999',
    PRIMARY KEY (hospnum, ptid, kohid)
);

INSERT INTO tbl_ptnum (hospnum, ptid, ptnum) VALUES
    (1, 1, '000012'), (1, 2, '000013'), (1, 3, '000020');

INSERT INTO tbl_ptinf (hospnum, ptid, kananame, name, sex, birthday, home_post, home_adrs, home_banti,
    home_tel1, home_tel2, setainusi, zokugara, job, keitai_tel, fax, email) VALUES
    (1, 1, 'ヤマダ　タロウ', '山田　太郎', '1', '19650510', '1000001', '東京都千代田区千代田', '１－１',
     '03-1111-2222', '03-1111-3333', '山田　太郎', '本人', '会社員', '090-1111-2222', '03-1111-4444', 'taro@example.jp'),
    (1, 2, 'ヤマダ　ハナコ', '山田　花子', '2', '19680301', '1000001', '東京都千代田区千代田', '１－１',
     '03-1111-2222', '', '山田　太郎', '妻', '主婦', '090-5555-6666', '', ''),
    (1, 3, 'サトウ　イチロウ', '佐藤　一郎', '1', '19500120', '5300001', '大阪府大阪市北区梅田', '２－３',
     '06-2222-3333', '', '佐藤　一郎', '本人', '自営業', '', '', '');

INSERT INTO tbl_pthkninf (hospnum, ptid, hknid, hknnum, hknjanum, kigo, num, honkzkkbn, hihknjaname,
    skkgetymd, tekstymd, tekedymd) VALUES
    (1, 1, 1, '060', '06130010', '１２３', '４５６', '1', '山田　太郎', '19900401', '20100501', '99999999'),
    (1, 2, 1, '060', '06130010', '１２３', '４５６', '2', '山田　太郎', '19920601', '20100501', '99999999');

INSERT INTO tbl_ptkohinf (hospnum, ptid, kohid, kohnum, ftnjanum, jkysnum, tekstymd, tekedymd) VALUES
    (1, 1, 1, '051', '51136018', '1234567', '20200401', '20270331');

GRANT SELECT, INSERT ON tbl_ptnum, tbl_ptinf, tbl_pthkninf, tbl_ptkohinf TO orca;
