-- DalviVia: the shop's online ordering database, with the integration tables the program fills.
CREATE TABLE orders (
    t_orderID int NOT NULL PRIMARY KEY,
    t_storeID int NOT NULL,
    t_customerID int NOT NULL,
    t_delivery int NOT NULL DEFAULT 0,
    t_total money NOT NULL DEFAULT 0,
    t_discount money NOT NULL DEFAULT 0,
    t_deliveryFee money NOT NULL DEFAULT 0,
    t_date datetime NOT NULL,
    t_preorder nvarchar(100) NOT NULL DEFAULT '',
    t_note nvarchar(1000) NOT NULL DEFAULT '',
    t_isProcessedInStore bit NOT NULL DEFAULT 0
);

CREATE TABLE orderItems (
    ID int IDENTITY(1,1) PRIMARY KEY,
    t_uniqueID int NOT NULL DEFAULT 0,
    t_orderID int NOT NULL,
    t_qty int NOT NULL,
    t_productID int NOT NULL,
    t_product nvarchar(400) NOT NULL,
    t_priceInc money NOT NULL,
    t_note nvarchar(1000) NOT NULL DEFAULT ''
);

CREATE TABLE orderItemTypes (
    t_uniqueID int NOT NULL DEFAULT 0,
    t_orderItemID int NOT NULL,
    t_productTypeDesc nvarchar(200) NOT NULL,
    t_productType nvarchar(400) NOT NULL,
    t_charge money NOT NULL DEFAULT 0
);

CREATE TABLE users (
    t_userID int NOT NULL PRIMARY KEY,
    t_name nvarchar(200) NOT NULL,
    t_mobile nvarchar(50) NOT NULL DEFAULT '',
    t_email nvarchar(200) NOT NULL DEFAULT ''
);

CREATE TABLE userAddress (
    ID int IDENTITY(1,1) PRIMARY KEY,
    t_userID int NOT NULL,
    t_deliveryApp nvarchar(50),
    t_deliveryStreet nvarchar(200),
    t_deliverySuburb nvarchar(100),
    t_deliveryPostcode nvarchar(10),
    t_deliveryState nvarchar(10)
);

CREATE TABLE orderPayment (
    t_orderID int NOT NULL,
    t_card nvarchar(10)
);

CREATE TABLE orderStatus (
    t_orderID int NOT NULL,
    t_status int NOT NULL,
    t_date datetime NOT NULL
);

CREATE TABLE onlineOrdersElrodexIntegration (
    storeID int NOT NULL,
    onlineOrderID int NOT NULL,
    customerID int NOT NULL,
    t_pickupOrDelivery int NOT NULL,
    t_eta nvarchar(100) NOT NULL,
    t_firstname nvarchar(200) NOT NULL,
    t_lastname nvarchar(200) NOT NULL,
    t_email nvarchar(200) NOT NULL,
    t_mobile nvarchar(50) NOT NULL,
    t_company nvarchar(200) NOT NULL,
    t_line1 nvarchar(400) NOT NULL,
    t_line2 nvarchar(400) NOT NULL,
    t_suburb nvarchar(100) NOT NULL,
    t_notes nvarchar(1000) NOT NULL,
    t_paid nvarchar(50) NOT NULL,
    t_subTotal money NOT NULL,
    t_delivery money NOT NULL,
    t_total money NOT NULL,
    t_delivery_year int NOT NULL,
    t_delivery_month int NOT NULL,
    t_delivery_day int NOT NULL,
    t_delivery_hour int NOT NULL,
    t_delivery_minute int NOT NULL,
    t_isProcessedInStore bit NOT NULL,
    onlineDate datetime NOT NULL,
    localDate datetime NOT NULL,
    t_isProcessed bit NOT NULL,
    t_localCustomerID int NOT NULL,
    t_discount money NOT NULL,
    t_preorder nvarchar(100) NOT NULL
);

CREATE TABLE onlineOrderItemsElrodexIntegration (
    ID int IDENTITY(1,1) PRIMARY KEY,
    onlineOrderID int NOT NULL,
    t_qty int NOT NULL,
    t_productID int NOT NULL,
    t_product nvarchar(400) NOT NULL,
    t_productPrice money NOT NULL,
    t_productExtras nvarchar(2000) NOT NULL,
    t_productExtrasPrice money NOT NULL,
    t_printer0 bit NOT NULL,
    t_printer1 bit NOT NULL,
    t_printer2 bit NOT NULL,
    t_printer3 bit NOT NULL,
    t_printer4 bit NOT NULL,
    t_printer5 bit NOT NULL,
    t_printer6 bit NOT NULL,
    t_printer7 bit NOT NULL,
    t_printer8 bit NOT NULL
);
