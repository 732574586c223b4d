-- renroVia: the shop's local database, which keeps its own copy of the online orders.
CREATE TABLE onlineOrders (
    ID int IDENTITY(1,1) PRIMARY KEY,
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
    t_discount money NOT NULL
);

CREATE TABLE onlineOrderItems (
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

CREATE TABLE kitchenDisplay (
    ID int IDENTITY(1,1) PRIMARY KEY,
    dateSent nvarchar(50) NOT NULL,
    tableName nvarchar(100) NOT NULL,
    orderItems nvarchar(4000) NOT NULL,
    orderID int NOT NULL,
    staffName nvarchar(200) NOT NULL,
    dateNow datetime NOT NULL,
    t_monitor int NOT NULL
);
