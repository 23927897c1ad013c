-- Receipts: written by ShouJianJiLuDBO (Addonedata insert order, xuhao first).
CREATE TABLE ShouJianJilu (
    xuhao COUNTER PRIMARY KEY,
    shoujianriqi DATETIME,
    danhao TEXT(255),
    mudidi TEXT(255),
    mudidishengfen TEXT(255),
    zhongliang DOUBLE,
    jine DOUBLE,
    jineleixing TEXT(255),
    kehumingcheng TEXT(255),
    kehudianhua TEXT(255),
    kehudizhi TEXT(255),
    shoujianrenmingcheng TEXT(255),
    shoujianrendianhua TEXT(255),
    shoujianrendizhi TEXT(255),
    yewuyuanxingming TEXT(255),
    yewuyuangonghao TEXT(255),
    shifoushengchengzd TEXT(255),
    shengchengzdriqi DATETIME,
    zhangdanhaoma TEXT(255),
    beizhu TEXT(255),
    shifoushengchengyjk TEXT(255),
    shengchengyjkriqi DATETIME,
    yjkzhangdanhaoma TEXT(255)
);

-- Monthly settlements: written by KeHuYueJieKuanDBO (Addonedata insert order, 序号 first).
CREATE TABLE ZhangDanYueJieKuan (
    序号 COUNTER PRIMARY KEY,
    账目月份 TEXT(255),
    客户名称 TEXT(255),
    起始日期 DATETIME,
    结束日期 DATETIME,
    支付类型 TEXT(255),
    账面金额 DOUBLE,
    核对金额 DOUBLE,
    打印发票时间 DATETIME,
    发票送出人 TEXT(255),
    发票确认接收 TEXT(255),
    预计支付时间 DATETIME,
    客户支付金额 DOUBLE,
    客户支付时间 DATETIME,
    是否完结 TEXT(255),
    备注 TEXT(255),
    负责业务员 TEXT(255),
    月份标识 TEXT(255),
    月结款账单号码 TEXT(255)
);

-- Waybills issued to customers: written by MianDanLingYongDBO (grid cell 3 = DanHao).
CREATE TABLE MianDanLingYong (
    XuHao COUNTER PRIMARY KEY,
    LingYongRiQi DATETIME,
    ShiYongRiQi DATETIME,
    DanHao TEXT(255),
    KeHuMingCheng TEXT(255),
    ShiFouShiYong TEXT(255)
);

-- Customers: written by KeHuXinXiDBO (select * read by position 0-12).
CREATE TABLE 客户信息 (
    序号 COUNTER PRIMARY KEY,
    客户名称 TEXT(255),
    客户编码 TEXT(255),
    联系电话 TEXT(255),
    客户类型 TEXT(255),
    其他名称 TEXT(255),
    业务员 TEXT(255),
    公司抬头 TEXT(255),
    计价类型 TEXT(255),
    计价模板 TEXT(255),
    客户地址 TEXT(255),
    优惠模板 TEXT(255),
    重量区间 TEXT(255)
);

-- 首重续重 rates: written by ShouZhongXuZhongDBO.
CREATE TABLE ShouZhongXuZhongBiao (
    序号 COUNTER PRIMARY KEY,
    快递名称 TEXT(255),
    目的地 TEXT(255),
    首重 DOUBLE,
    续重 DOUBLE,
    首重价 DOUBLE,
    续重价 DOUBLE,
    续费重量 DOUBLE,
    续费价 DOUBLE
);

-- 首重续重 template: written by ShouZhongXuZhongMoBanDBO, read by ShouZhongXuZhongDBO.ShengChengMoBan.
CREATE TABLE 首重续重模板 (
    目的地 TEXT(255),
    首重 DOUBLE,
    续重 DOUBLE,
    首重运费 DOUBLE,
    续重运费 DOUBLE,
    系数重量kg DOUBLE,
    系数金额 DOUBLE,
    序号 COUNTER PRIMARY KEY
);

-- 实重 rates: written by ShiZhongDBO (实重计价表 grid cell 0 = 序号).
CREATE TABLE 时效件 (
    序号 COUNTER PRIMARY KEY,
    客户名称 TEXT(255),
    目的地 TEXT(255),
    金额 DOUBLE,
    估定价 DOUBLE,
    最低收费 DOUBLE
);

-- 实重 template: written by ShiZhongMoBanDBO, read by ShiZhongDBO.ShengChengMoBan.
CREATE TABLE 石重模板 (
    目的地 TEXT(255),
    金额 DOUBLE,
    固定节 DOUBLE,
    最大手费 DOUBLE,
    序号 COUNTER PRIMARY KEY
);

-- 通票 rates: written by TongPiaoDBO in TongPiao.VB.
CREATE TABLE 统票码单价 (
    客户名 TEXT(255),
    目的地 TEXT(255),
    [000根6则收费3镑] DOUBLE,
    序号 COUNTER PRIMARY KEY
);

-- 通票 template: written by TongPiaoMoBanDBO (names visible in its LoadLang texts, 使用说明 = 目的地, 时间 = 金额), read by TongPiaoDBO.ShengChengMoBan.
CREATE TABLE 通票模板信息 (
    序号 COUNTER PRIMARY KEY,
    模板名称 TEXT(255),
    使用说明 TEXT(255),
    时间 DOUBLE
);

-- 自定义 rates: written by ZiDingYiDBO (SQL texts in ZiDingYiSql.vb).
CREATE TABLE 自定义计价表 (
    序号 COUNTER PRIMARY KEY,
    客户名称 TEXT(255),
    目的地 TEXT(255),
    下标 DOUBLE,
    上标 DOUBLE,
    首重费用 DOUBLE,
    递增点 TEXT(255),
    递增量 DOUBLE,
    递增价格 DOUBLE,
    附加单价 DOUBLE
);

-- 自定义 template: written by ZiDingYiMoBanDBO.
CREATE TABLE kd_shoufei_ziding (
    xuhao COUNTER PRIMARY KEY,
    mudidi TEXT(255),
    xiabiao DOUBLE,
    shangbiao DOUBLE,
    shoufei DOUBLE,
    dizengdian TEXT(255),
    dizengliang DOUBLE,
    dizengjiage DOUBLE,
    fujiadanjia DOUBLE
);

-- 优惠 rates: written by YouHuiDBO (insert order, select * read 0-5).
CREATE TABLE 优惠表 (
    客户名称 TEXT(255),
    目的地 TEXT(255),
    下标 DOUBLE,
    上标 DOUBLE,
    优惠类型 TEXT(255),
    优惠值 DOUBLE,
    序号 COUNTER PRIMARY KEY
);

-- 优惠 template: written by YouHuiMoBanDBO (its insert order, 序号 after; GetOneVal reads column 0).
CREATE TABLE 优惠劵 (
    手工单号 TEXT(255),
    下标 DOUBLE,
    商标 DOUBLE,
    优惠券类型 TEXT(255),
    优惠券值 DOUBLE,
    序号 COUNTER PRIMARY KEY
);

-- Weight-band rules: written by anzhongliangjijiaDBO.
CREATE TABLE 按重量计价 (
    规则名称 TEXT(255),
    下表 DOUBLE,
    上表 DOUBLE,
    计价类型 TEXT(255),
    计价模板 TEXT(255),
    序号 COUNTER PRIMARY KEY
);

-- Province/zone map: written by ShengFenDiQuDBO (SQL hidden; from ShengFenDiQu.vb and the reads 0-3).
CREATE TABLE 省份地区对应表 (
    区域划分 TEXT(255),
    省 TEXT(255),
    市 TEXT(255),
    县 TEXT(255),
    序号 COUNTER PRIMARY KEY
);
