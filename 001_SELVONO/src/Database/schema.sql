-- Schema and first data of the stock database (Database\DATABASE.sdf beside the program).
-- The program was written for SQL Server Compact; here the file is an SQLite database made from this
-- script at build time (sqlite3 DATABASE.sdf < schema.sql), and Entity Framework reaches it through the
-- provider name System.Data.SqlServerCe.4.0, which App.config maps to SQLite. The tables and columns
-- are the ones the model in Entity/DataModel.ssdl maps. Text columns compare without regard to case, as
-- SQL Server Compact's did. Foreign keys are declared for the record; SQLite enforces them only when a
-- connection turns them on.

CREATE TABLE [tbl_mas_Color] (
    [ColorCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [ColorName] NVARCHAR(100) COLLATE NOCASE,
    [IsActive] BIT,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    PRIMARY KEY ([ColorCode])
);

CREATE TABLE [tbl_mas_Customers] (
    [CustomerCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [CustomerName] NVARCHAR(200) COLLATE NOCASE,
    [Address1] NVARCHAR(500) COLLATE NOCASE,
    [Address2] NVARCHAR(500) COLLATE NOCASE,
    [DeliveryCode] NVARCHAR(20) COLLATE NOCASE,
    [Mobile1] NVARCHAR(50) COLLATE NOCASE,
    [Mobile2] NVARCHAR(50) COLLATE NOCASE,
    [Facebook] NVARCHAR(200) COLLATE NOCASE,
    [LineID] NVARCHAR(100) COLLATE NOCASE,
    [SkypeID] NVARCHAR(100) COLLATE NOCASE,
    [CustomerGroup] NVARCHAR(20) COLLATE NOCASE,
    [IsActive] BIT,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    [PostalCode] NVARCHAR(10) COLLATE NOCASE,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [TaxID] NVARCHAR(20) COLLATE NOCASE,
    [BranchName] NVARCHAR(100) COLLATE NOCASE,
    PRIMARY KEY ([CustomerCode])
);

CREATE TABLE [tbl_mas_ItemGroup] (
    [ItemGroupCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [Desciption] NVARCHAR(200) COLLATE NOCASE,
    [IsActive] BIT,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    PRIMARY KEY ([ItemGroupCode])
);

CREATE TABLE [tbl_mas_items] (
    [ItemCode] NVARCHAR(50) COLLATE NOCASE NOT NULL,
    [Barcode] NVARCHAR(50) COLLATE NOCASE,
    [ItemDescription1] NVARCHAR(255) COLLATE NOCASE,
    [ItemDescription2] NVARCHAR(255) COLLATE NOCASE,
    [UnitCode] NVARCHAR(20) COLLATE NOCASE,
    [ItemGroupCode] NVARCHAR(20) COLLATE NOCASE,
    [ColorCode] NVARCHAR(20) COLLATE NOCASE,
    [CostUnit] DECIMAL(18,2),
    [PriceUnit] DECIMAL(18,2),
    [IsActive] BIT,
    [ThumbnailImage] BLOB,
    [Other1] NVARCHAR(255) COLLATE NOCASE,
    [Other2] NVARCHAR(255) COLLATE NOCASE,
    [Other3] NVARCHAR(255) COLLATE NOCASE,
    [Other4] NVARCHAR(255) COLLATE NOCASE,
    [Other5] NVARCHAR(255) COLLATE NOCASE,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [CreateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [MinStock] DECIMAL(18,2),
    [MaxStock] DECIMAL(18,2),
    [IsAlert] BIT,
    [CostAvg] DECIMAL(18,2),
    [PriceWholesale1] DECIMAL(18,2),
    [PriceWholesale2] DECIMAL(18,2),
    [PriceWholesale3] DECIMAL(18,2),
    [PriceWholesale4] DECIMAL(18,2),
    [IsSerialNumber] BIT,
    [IsLotNumber] BIT,
    PRIMARY KEY ([ItemCode]),
    FOREIGN KEY ([ColorCode]) REFERENCES [tbl_mas_Color] ([ColorCode]),
    FOREIGN KEY ([ItemGroupCode]) REFERENCES [tbl_mas_ItemGroup] ([ItemGroupCode])
);

CREATE TABLE [tbl_mas_Locations] (
    [WhouseCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [LocationCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [LocationName] NVARCHAR(200) COLLATE NOCASE,
    [IsDefaultLocation] BIT,
    [IsActive] BIT,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    PRIMARY KEY ([WhouseCode], [LocationCode]),
    FOREIGN KEY ([WhouseCode]) REFERENCES [tbl_mas_Warehouse] ([WhouseCode])
);

CREATE TABLE [tbl_mas_Users] (
    [UserCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [FirstName] NVARCHAR(100) COLLATE NOCASE,
    [LastName] NVARCHAR(100) COLLATE NOCASE,
    [Password] NVARCHAR(100) COLLATE NOCASE,
    [IsActive] BIT,
    [UserGroup] NVARCHAR(20) COLLATE NOCASE,
    [APIKey] UNIQUEIDENTIFIER,
    [LineNotifyToken] NVARCHAR(100) COLLATE NOCASE,
    [LineBotUserId] NVARCHAR(100) COLLATE NOCASE,
    PRIMARY KEY ([UserCode]),
    FOREIGN KEY ([UserGroup]) REFERENCES [tbl_mas_UserGroups] ([UserGroupCode])
);

CREATE TABLE [tbl_mas_Warehouse] (
    [WhouseCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [WhouseName] NVARCHAR(200) COLLATE NOCASE,
    [Address1] NVARCHAR(500) COLLATE NOCASE,
    [Address2] NVARCHAR(500) COLLATE NOCASE,
    [City] NVARCHAR(100) COLLATE NOCASE,
    [Province] NVARCHAR(100) COLLATE NOCASE,
    [Country] NVARCHAR(100) COLLATE NOCASE,
    [Telephone] NVARCHAR(50) COLLATE NOCASE,
    [Fax] NVARCHAR(50) COLLATE NOCASE,
    [Email] NVARCHAR(100) COLLATE NOCASE,
    [WebSite] NVARCHAR(200) COLLATE NOCASE,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [EXT01] NVARCHAR(255) COLLATE NOCASE,
    [EXT02] NVARCHAR(255) COLLATE NOCASE,
    [EXT03] DECIMAL(18,2),
    [EXT04] DECIMAL(18,2),
    [DefaultWarehouse] BIT,
    [IsActive] BIT,
    [CreateDate] DATETIME,
    [LastUpdateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    PRIMARY KEY ([WhouseCode])
);

CREATE TABLE [tbl_trx_TransferOutHeader] (
    [RowId] INTEGER PRIMARY KEY AUTOINCREMENT,
    [WhouseCode] NVARCHAR(20) COLLATE NOCASE,
    [OrderNumber] NVARCHAR(50) COLLATE NOCASE,
    [WhouseCodeDest] NVARCHAR(20) COLLATE NOCASE,
    [OrderDescription] NVARCHAR(500) COLLATE NOCASE,
    [Refer1Number] NVARCHAR(50) COLLATE NOCASE,
    [Refer2Number] NVARCHAR(50) COLLATE NOCASE,
    [OrderDate] DATETIME,
    [OperationCode] NVARCHAR(20) COLLATE NOCASE,
    [OrderStatus] NVARCHAR(20) COLLATE NOCASE,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CreatedDate] DATETIME,
    [CreatedBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdatedDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    FOREIGN KEY ([OperationCode]) REFERENCES [tbl_mas_Operations] ([OperationCode])
);

CREATE TABLE [tbl_trx_transferInHeader] (
    [RowId] INTEGER PRIMARY KEY AUTOINCREMENT,
    [WhouseCode] NVARCHAR(20) COLLATE NOCASE,
    [OrderNumber] NVARCHAR(50) COLLATE NOCASE,
    [WhouseCodeSource] NVARCHAR(20) COLLATE NOCASE,
    [OrderNumberSoruce] NVARCHAR(50) COLLATE NOCASE,
    [OrderDescription] NVARCHAR(500) COLLATE NOCASE,
    [Refer1Number] NVARCHAR(50) COLLATE NOCASE,
    [Refer2Number] NVARCHAR(50) COLLATE NOCASE,
    [OrderDate] DATETIME,
    [OperationCode] NVARCHAR(20) COLLATE NOCASE,
    [OrderStatus] NVARCHAR(20) COLLATE NOCASE,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CreatedDate] DATETIME,
    [CreatedBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdatedDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    FOREIGN KEY ([OperationCode]) REFERENCES [tbl_mas_Operations] ([OperationCode]),
    FOREIGN KEY ([OrderStatus]) REFERENCES [tbl_mas_OrderStatus] ([OrderStatusCode])
);

CREATE TABLE [tbl_mas_Company] (
    [CompanyCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [CompanyName] NVARCHAR(200) COLLATE NOCASE,
    [CompanyNameEng] NVARCHAR(200) COLLATE NOCASE,
    [BranchName] NVARCHAR(100) COLLATE NOCASE,
    [TaxID] NVARCHAR(20) COLLATE NOCASE,
    [CompanyAddress1] NVARCHAR(500) COLLATE NOCASE,
    [CompanyAddress2] NVARCHAR(500) COLLATE NOCASE,
    [AddressThai] NVARCHAR(1000) COLLATE NOCASE,
    [AddressENG] NVARCHAR(1000) COLLATE NOCASE,
    [PostalCode] NVARCHAR(10) COLLATE NOCASE,
    [Telephone] NVARCHAR(100) COLLATE NOCASE,
    [Fax] NVARCHAR(100) COLLATE NOCASE,
    [WebSite] NVARCHAR(200) COLLATE NOCASE,
    [Facebook] NVARCHAR(200) COLLATE NOCASE,
    [CompanyContact] NVARCHAR(500) COLLATE NOCASE,
    [LineToken] NVARCHAR(100) COLLATE NOCASE,
    [Logo] BLOB,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    PRIMARY KEY ([CompanyCode])
);

CREATE TABLE [tbl_mas_itemsImageFullSize] (
    [ItemCode] NVARCHAR(50) COLLATE NOCASE NOT NULL,
    [FullSizeImage] BLOB,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    PRIMARY KEY ([ItemCode])
);

CREATE TABLE [tbl_mas_Operations] (
    [OperationCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [OperationName] NVARCHAR(200) COLLATE NOCASE,
    [IsActive] BIT,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    PRIMARY KEY ([OperationCode])
);

CREATE TABLE [tbl_mas_OrderStatus] (
    [OrderStatusCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [Description] NVARCHAR(200) COLLATE NOCASE,
    [IsActive] BIT,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    PRIMARY KEY ([OrderStatusCode])
);

CREATE TABLE [tbl_mas_PermissionFunction] (
    [ROWID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [FuntionID] NVARCHAR(100) COLLATE NOCASE,
    [FunctionGroup] NVARCHAR(100) COLLATE NOCASE,
    [Description] NVARCHAR(200) COLLATE NOCASE,
    [FunctionSeq] INT,
    [IsActive] BIT,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE
);

CREATE TABLE [tbl_mas_PermissionUser] (
    [UserCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [FunctionKey] INTEGER NOT NULL,
    [IsAccess] BIT,
    [IsModify] BIT,
    PRIMARY KEY ([UserCode], [FunctionKey]),
    FOREIGN KEY ([UserCode]) REFERENCES [tbl_mas_Users] ([UserCode]),
    FOREIGN KEY ([FunctionKey]) REFERENCES [tbl_mas_PermissionFunction] ([ROWID])
);

CREATE TABLE [tbl_mas_Supplier] (
    [SupplierCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [SupplierName] NVARCHAR(200) COLLATE NOCASE,
    [Address1] NVARCHAR(500) COLLATE NOCASE,
    [Address2] NVARCHAR(500) COLLATE NOCASE,
    [PostalCode] NVARCHAR(10) COLLATE NOCASE,
    [Telephone] NVARCHAR(50) COLLATE NOCASE,
    [Mobile] NVARCHAR(50) COLLATE NOCASE,
    [Email] NVARCHAR(100) COLLATE NOCASE,
    [ContactName] NVARCHAR(200) COLLATE NOCASE,
    [TaxID] NVARCHAR(20) COLLATE NOCASE,
    [BranchName] NVARCHAR(100) COLLATE NOCASE,
    [IsActive] BIT,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    PRIMARY KEY ([SupplierCode])
);

CREATE TABLE [tbl_mas_Units] (
    [UnitCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [Description] NVARCHAR(200) COLLATE NOCASE,
    [IsActive] BIT,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    PRIMARY KEY ([UnitCode])
);

CREATE TABLE [tbl_mas_UserGroups] (
    [UserGroupCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [UserGroupName] NVARCHAR(200) COLLATE NOCASE,
    [IsActive] BIT,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    PRIMARY KEY ([UserGroupCode])
);

CREATE TABLE [tbl_trx_Adjustment] (
    [AdjustmentRunning] INTEGER PRIMARY KEY AUTOINCREMENT,
    [WhouseCode] NVARCHAR(20) COLLATE NOCASE,
    [ReferNumber] NVARCHAR(50) COLLATE NOCASE,
    [ItemCode] NVARCHAR(50) COLLATE NOCASE,
    [LocationCode] NVARCHAR(20) COLLATE NOCASE,
    [OperationCode] NVARCHAR(20) COLLATE NOCASE,
    [LastOnhandQty] DECIMAL(18,2),
    [ActualQty] DECIMAL(18,2),
    [CostUnit] DECIMAL(18,2),
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [ActualBy] NVARCHAR(20) COLLATE NOCASE,
    [ActualDate] DATETIME,
    [IsActive] BIT,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    FOREIGN KEY ([ItemCode]) REFERENCES [tbl_mas_items] ([ItemCode]),
    FOREIGN KEY ([WhouseCode], [LocationCode]) REFERENCES [tbl_mas_Locations] ([WhouseCode], [LocationCode]),
    FOREIGN KEY ([OperationCode]) REFERENCES [tbl_mas_Operations] ([OperationCode])
);

CREATE TABLE [tbl_trx_Inventory] (
    [WhouseCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [ItemCode] NVARCHAR(50) COLLATE NOCASE NOT NULL,
    [LocationCode] NVARCHAR(20) COLLATE NOCASE NOT NULL,
    [OnhandQty] DECIMAL(18,2),
    [HoldQty] DECIMAL(18,2),
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    PRIMARY KEY ([WhouseCode], [ItemCode], [LocationCode]),
    FOREIGN KEY ([ItemCode]) REFERENCES [tbl_mas_items] ([ItemCode]),
    FOREIGN KEY ([WhouseCode], [LocationCode]) REFERENCES [tbl_mas_Locations] ([WhouseCode], [LocationCode])
);

CREATE TABLE [tbl_trx_Issue] (
    [IssueRunning] INTEGER PRIMARY KEY AUTOINCREMENT,
    [WhouseCode] NVARCHAR(20) COLLATE NOCASE,
    [ReferNumber] NVARCHAR(50) COLLATE NOCASE,
    [CustomerCode] NVARCHAR(20) COLLATE NOCASE,
    [ItemCode] NVARCHAR(50) COLLATE NOCASE,
    [LocationCode] NVARCHAR(20) COLLATE NOCASE,
    [OperationCode] NVARCHAR(20) COLLATE NOCASE,
    [SalesValue] DECIMAL(18,2),
    [CostUnit] DECIMAL(18,2),
    [ActualQty] DECIMAL(18,2),
    [TotalPrice] DECIMAL(18,2),
    [DiscountByItem] DECIMAL(18,2),
    [DiscountByDoc] DECIMAL(18,2),
    [GrandTotal] DECIMAL(18,2),
    [Commission] DECIMAL(18,2),
    [PaymentType] NVARCHAR(50) COLLATE NOCASE,
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CancelReason] NVARCHAR(400) COLLATE NOCASE,
    [ActualBy] NVARCHAR(20) COLLATE NOCASE,
    [ActualDate] DATETIME,
    [IsActive] BIT,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    FOREIGN KEY ([ItemCode]) REFERENCES [tbl_mas_items] ([ItemCode]),
    FOREIGN KEY ([WhouseCode], [LocationCode]) REFERENCES [tbl_mas_Locations] ([WhouseCode], [LocationCode]),
    FOREIGN KEY ([WhouseCode]) REFERENCES [tbl_mas_Warehouse] ([WhouseCode]),
    FOREIGN KEY ([CustomerCode]) REFERENCES [tbl_mas_Customers] ([CustomerCode]),
    FOREIGN KEY ([ActualBy]) REFERENCES [tbl_mas_Users] ([UserCode]),
    FOREIGN KEY ([OperationCode]) REFERENCES [tbl_mas_Operations] ([OperationCode])
);

CREATE TABLE [tbl_trx_Receive] (
    [ReceiveRunning] INTEGER PRIMARY KEY AUTOINCREMENT,
    [WhouseCode] NVARCHAR(20) COLLATE NOCASE,
    [ReferNumber] NVARCHAR(50) COLLATE NOCASE,
    [SupplierCode] NVARCHAR(20) COLLATE NOCASE,
    [ItemCode] NVARCHAR(50) COLLATE NOCASE,
    [LocationCode] NVARCHAR(20) COLLATE NOCASE,
    [OperationCode] NVARCHAR(20) COLLATE NOCASE,
    [ActualQty] DECIMAL(18,2),
    [CostUnit] DECIMAL(18,2),
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CancelReason] NVARCHAR(400) COLLATE NOCASE,
    [ActualBy] NVARCHAR(20) COLLATE NOCASE,
    [ActualDate] DATETIME,
    [IsActive] BIT,
    [CreateDate] DATETIME,
    [CreateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    FOREIGN KEY ([ItemCode]) REFERENCES [tbl_mas_items] ([ItemCode]),
    FOREIGN KEY ([WhouseCode], [LocationCode]) REFERENCES [tbl_mas_Locations] ([WhouseCode], [LocationCode]),
    FOREIGN KEY ([WhouseCode]) REFERENCES [tbl_mas_Warehouse] ([WhouseCode]),
    FOREIGN KEY ([ActualBy]) REFERENCES [tbl_mas_Users] ([UserCode]),
    FOREIGN KEY ([OperationCode]) REFERENCES [tbl_mas_Operations] ([OperationCode])
);

CREATE TABLE [tbl_trx_TransactionHistory] (
    [TransactionRunning] INTEGER PRIMARY KEY AUTOINCREMENT,
    [WhouseCode] NVARCHAR(20) COLLATE NOCASE,
    [DocumentRunning] NVARCHAR(50) COLLATE NOCASE,
    [ReferNumber] NVARCHAR(50) COLLATE NOCASE,
    [ItemCode] NVARCHAR(50) COLLATE NOCASE,
    [LocationCode] NVARCHAR(20) COLLATE NOCASE,
    [OperationCode] NVARCHAR(20) COLLATE NOCASE,
    [Refer1] NVARCHAR(100) COLLATE NOCASE,
    [Refer2] NVARCHAR(100) COLLATE NOCASE,
    [Refer3] NVARCHAR(100) COLLATE NOCASE,
    [LastOnhandQty] DECIMAL(18,2),
    [ActualQty] DECIMAL(18,2),
    [ActualBy] NVARCHAR(20) COLLATE NOCASE,
    [ActualDate] DATETIME,
    FOREIGN KEY ([ItemCode]) REFERENCES [tbl_mas_items] ([ItemCode]),
    FOREIGN KEY ([WhouseCode]) REFERENCES [tbl_mas_Warehouse] ([WhouseCode]),
    FOREIGN KEY ([OperationCode]) REFERENCES [tbl_mas_Operations] ([OperationCode])
);

CREATE TABLE [tbl_trx_TransferInDetails] (
    [RowId] INTEGER PRIMARY KEY AUTOINCREMENT,
    [HeaderRowId] INTEGER NOT NULL,
    [WhouseCode] NVARCHAR(20) COLLATE NOCASE,
    [OrderNumber] NVARCHAR(50) COLLATE NOCASE,
    [ItemCode] NVARCHAR(50) COLLATE NOCASE,
    [LocationCode] NVARCHAR(20) COLLATE NOCASE,
    [OrderQty] DECIMAL(18,2),
    [ActualQty] DECIMAL(18,2),
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CreatedDate] DATETIME,
    [CreatedBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdatedDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    FOREIGN KEY ([ItemCode]) REFERENCES [tbl_mas_items] ([ItemCode]),
    FOREIGN KEY ([WhouseCode], [LocationCode]) REFERENCES [tbl_mas_Locations] ([WhouseCode], [LocationCode]),
    FOREIGN KEY ([HeaderRowId]) REFERENCES [tbl_trx_transferInHeader] ([RowId])
);

CREATE TABLE [tbl_trx_TransferOutDetails] (
    [RowId] INTEGER PRIMARY KEY AUTOINCREMENT,
    [HeaderRowId] INTEGER NOT NULL,
    [WhouseCode] NVARCHAR(20) COLLATE NOCASE,
    [OrderNumber] NVARCHAR(50) COLLATE NOCASE,
    [ItemCode] NVARCHAR(50) COLLATE NOCASE,
    [LocationCode] NVARCHAR(20) COLLATE NOCASE,
    [OrderQty] DECIMAL(18,2),
    [ActualQty] DECIMAL(18,2),
    [Remark] NVARCHAR(500) COLLATE NOCASE,
    [CreatedDate] DATETIME,
    [CreatedBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdatedDate] DATETIME,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    FOREIGN KEY ([ItemCode]) REFERENCES [tbl_mas_items] ([ItemCode]),
    FOREIGN KEY ([WhouseCode], [LocationCode]) REFERENCES [tbl_mas_Locations] ([WhouseCode], [LocationCode]),
    FOREIGN KEY ([HeaderRowId]) REFERENCES [tbl_trx_TransferOutHeader] ([RowId])
);

CREATE TABLE [tbl_sys_Activate] (
    [ActivateKey] NVARCHAR(100) COLLATE NOCASE NOT NULL,
    [HardwareId] NVARCHAR(100) COLLATE NOCASE,
    [ActivateDate] DATETIME,
    PRIMARY KEY ([ActivateKey])
);

CREATE TABLE [tbl_sys_Configuration] (
    [KeyName] NVARCHAR(100) COLLATE NOCASE NOT NULL,
    [Value] NVARCHAR(500) COLLATE NOCASE,
    [LastUpdateBy] NVARCHAR(20) COLLATE NOCASE,
    [LastUpdateDate] DATETIME,
    PRIMARY KEY ([KeyName])
);

CREATE TABLE [tbl_sys_TransactionLicense] (
    [RowId] INTEGER PRIMARY KEY AUTOINCREMENT,
    [TransactionCount] INT
);

-- ---------------------------------------------------------------------------------------------
-- What a fresh install needs
-- ---------------------------------------------------------------------------------------------

-- One active warehouse with its default location MAIN (as FrmDataManagement re-creates it).
INSERT INTO [tbl_mas_Warehouse] ([WhouseCode], [WhouseName], [Remark], [DefaultWarehouse], [IsActive], [CreateDate], [CreateBy], [LastUpdateDate], [LastUpdateBy])
VALUES ('WH01', 'คลังสินค้าหลัก', '', 1, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin');

INSERT INTO [tbl_mas_Locations] ([WhouseCode], [LocationCode], [LocationName], [IsDefaultLocation], [IsActive], [Remark], [CreateDate], [CreateBy], [LastUpdateDate], [LastUpdateBy])
VALUES ('WH01', 'MAIN', 'ที่จัดเก็บหลัก', 1, 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin');

-- The operation codes of modUtils (g_operation_...).
INSERT INTO [tbl_mas_Operations] ([OperationCode], [OperationName], [IsActive], [Remark], [CreateDate], [CreateBy], [LastUpdateDate], [LastUpdateBy]) VALUES
('100', 'รับสินค้าเข้า', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
('200', 'เบิก/ขายสินค้าให้ลูกค้า', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
('300', 'โอนสินค้าออก', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
('400', 'รับโอนสินค้าเข้า', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
('500', 'ปรับปรุงยอดสินค้า', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
('600', 'รับคืนสินค้า', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin');

-- The order statuses of modUtils (g_orderstatus_...).
INSERT INTO [tbl_mas_OrderStatus] ([OrderStatusCode], [Description], [IsActive], [Remark], [CreateDate], [CreateBy], [LastUpdateDate], [LastUpdateBy]) VALUES
('OPEN', 'เปิด', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
('PARTIAL', 'ดำเนินการบางส่วน', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
('CLOSED', 'ปิด', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
('CANCEL', 'ยกเลิก', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin');

-- The default item group and units, as FrmDataManagement re-creates them after a full reset.
INSERT INTO [tbl_mas_ItemGroup] ([ItemGroupCode], [Desciption], [IsActive], [Remark], [CreateDate], [CreateBy], [LastUpdateDate], [LastUpdateBy])
VALUES ('99', 'สินค้าทั่วไป', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin');

INSERT INTO [tbl_mas_Units] ([UnitCode], [Description], [IsActive], [Remark], [CreateDate], [CreateBy], [LastUpdateDate], [LastUpdateBy]) VALUES
('EA', 'ชิ้น', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
('BOX', 'กล่อง', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
('SET', 'ชุด', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin');

-- The one company profile (frmMasterCompany edits it; printing needs it).
INSERT INTO [tbl_mas_Company] ([CompanyCode], [CompanyName], [CompanyNameEng], [BranchName], [TaxID], [CompanyAddress1], [CompanyAddress2], [AddressThai], [AddressENG], [PostalCode], [Telephone], [Fax], [WebSite], [Facebook], [CompanyContact], [CreateDate], [CreateBy], [LastUpdateDate], [LastUpdateBy])
VALUES ('001', 'ร้านค้าของฉัน', 'My Shop', 'สำนักงานใหญ่', '', '', '', '', '', '', '', '', '', '', 'ร้านค้าของฉัน', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin');

-- User groups; "01" is g_usergroup_admin.
INSERT INTO [tbl_mas_UserGroups] ([UserGroupCode], [UserGroupName], [IsActive], [Remark], [CreateDate], [CreateBy], [LastUpdateDate], [LastUpdateBy]) VALUES
('01', 'ผู้ดูแลระบบ', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
('02', 'ผู้ใช้งานทั่วไป', 1, '', datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin');

-- The administrator. frmLogin compares the password as plain text: user admin, password admin.
INSERT INTO [tbl_mas_Users] ([UserCode], [FirstName], [LastName], [Password], [IsActive], [UserGroup])
VALUES ('admin', 'ผู้ดูแลระบบ', '', 'admin', 1, '01');

-- One function for each screen that looks its rights up by its form Name (FuntionID = Me.Name).
INSERT INTO [tbl_mas_PermissionFunction] ([ROWID], [FuntionID], [FunctionGroup], [Description], [FunctionSeq], [IsActive], [CreateDate], [CreateBy], [LastUpdateDate], [LastUpdateBy]) VALUES
(1, 'frmMasterCompany', 'MASTER', 'ข้อมูลบริษัท', 1, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(2, 'frmMasterWarehouse', 'MASTER', 'คลังสินค้า', 2, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(3, 'frmMasterLocation', 'MASTER', 'ที่จัดเก็บสินค้า', 3, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(4, 'frmMasterItem', 'MASTER', 'สินค้า', 4, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(5, 'frmMasterItemGroup', 'MASTER', 'กลุ่มสินค้า', 5, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(6, 'frmMasterUnit', 'MASTER', 'หน่วยนับ', 6, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(7, 'frmMasterColor', 'MASTER', 'สี', 7, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(8, 'frmMasterSupplier', 'MASTER', 'ผู้จำหน่าย', 8, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(9, 'frmMasterCustomer', 'MASTER', 'ลูกค้า', 9, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(10, 'frmImportExcelData', 'TASK', 'นำเข้าข้อมูลสินค้าจาก Excel', 10, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(11, 'frmReceive', 'TASK', 'รับสินค้าเข้า', 11, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(12, 'frmIssue', 'TASK', 'เบิก/ขายสินค้า', 12, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(13, 'frmAdjustment', 'TASK', 'ปรับปรุงยอดสินค้า', 13, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(14, 'frmMasterUser', 'OPTION', 'ผู้ใช้งาน', 14, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(15, 'frmMasterUserPermission', 'OPTION', 'สิทธิ์การใช้งาน', 15, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin'),
(16, 'frmLineNotifySetting', 'OPTION', 'ตั้งค่าการแจ้งเตือน LINE', 16, 1, datetime('now', 'localtime'), 'admin', datetime('now', 'localtime'), 'admin');

-- The administrator may open and change every one of them.
INSERT INTO [tbl_mas_PermissionUser] ([UserCode], [FunctionKey], [IsAccess], [IsModify])
SELECT 'admin', [ROWID], 1, 1 FROM [tbl_mas_PermissionFunction];
