-- TDCS catalog: the tables that the Infringements program (TDCS edition) reads, in their plainest
-- form. A SQL Server script; the SQL Server stand-in (stubs/sqlserver) runs it when it creates a
-- new TDCS catalog. Example data: Example.sql beside this file.

-- Sites (depots). FillSites lists those owning a vehicle or driver that meets the conditions of
-- the registry values MeasurementD\True (over Vehicles) and MeasurementD\False (over Drivers).
CREATE TABLE Sites (
    SiteId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SiteName nvarchar(100) NOT NULL,
    infringementSiteID int NULL,
    SiteVersionControllerId int NULL,
    SiteCompany int NULL,
    SiteLevel int NULL,
    SiteEquipments nvarchar(255) NULL
);

CREATE TABLE VersionController (
    Id int NOT NULL PRIMARY KEY,
    Type nvarchar(50) NULL,
    Version nvarchar(50) NULL
);

CREATE TABLE Companies (
    CompanyId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CompanyName nvarchar(100) NOT NULL
);

-- Which vehicles and drivers belong to which site, with their status there.
CREATE TABLE Vehicles (
    SiteId int NOT NULL,
    registrationNumber nvarchar(20) NOT NULL,
    vehicle_statusID int NOT NULL DEFAULT 1,
    vehicle_infringementSiteID int NULL,
    WorkingOnboard int NULL
);

CREATE TABLE Drivers (
    SiteId int NOT NULL,
    driverID int NOT NULL,
    driver_statusID int NOT NULL DEFAULT 1,
    driver_infringementSiteID int NULL,
    WorkingOnboard int NULL
);

-- Drivers. KeyNo: driver card number; CardValidFrom / CardX: the card's validity dates.
CREATE TABLE Driver (
    DriverID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Forename nvarchar(50) NOT NULL,
    Surname nvarchar(50) NOT NULL,
    StartTime datetime NULL,
    KeyNo nvarchar(20) NULL,
    ConsideredDriver bit NOT NULL DEFAULT 1,
    ProhibitUse bit NOT NULL DEFAULT 0,
    currentCompanyID int NULL,
    CardValidFrom datetime NULL,
    CardX datetime NULL
);

-- A driver's activities, consecutive, one row per activity and day. Duration in minutes;
-- Activity is the TDCS activity code: '0' unknown, '1' driving, '2' other work, '5' available,
-- '6' rest (break); RegNumber: the vehicle; TwoDrivers: crew of two.
CREATE TABLE Driver_Activity (
    DriverID int NOT NULL,
    SiteID int NOT NULL,
    StartTime datetime NOT NULL,
    Duration int NOT NULL,
    Activity nvarchar(2) NOT NULL,
    RegNumber nvarchar(20) NULL,
    TwoDrivers bit NOT NULL DEFAULT 0
);
CREATE INDEX IX_Driver_Activity ON Driver_Activity (DriverID, StartTime);

-- Vehicles. KeyNo: vehicle identification number; CardValidFrom / CardX: validity dates of the
-- vehicle unit, shown in the vehicles list like the drivers' card dates. The other columns are
-- the vehicle unit's data, named as in glDs' vehicles table: tyre size, the speed limit set in
-- the unit (MaxRychlost, km/h), the tachograph, its motion sensor, calibration and workshop.
CREATE TABLE Vehicle (
    VehicleID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    RegNumber nvarchar(20) NOT NULL,
    StartTime datetime NULL,
    KeyNo nvarchar(20) NULL,
    ConsideredCar bit NOT NULL DEFAULT 1,
    CompanyID int NULL,
    CardValidFrom datetime NULL,
    CardX datetime NULL,
    RozmerPneu nvarchar(20) NULL,
    MaxRychlost int NULL,
    VyrobcaTachografu nvarchar(100) NULL,
    VyrobcaAdresa nvarchar(200) NULL,
    TypTachografu nvarchar(50) NULL,
    SerioveCisloTachografu nvarchar(50) NULL,
    VerziaSoftwaru nvarchar(20) NULL,
    DatumInstalacieSoftwaru datetime NULL,
    DatumVyrobyTachografu datetime NULL,
    CisloSchvaleniaTachografu nvarchar(50) NULL,
    SerioveCisloSenzora nvarchar(50) NULL,
    CisloSchvaleniaSenzora nvarchar(50) NULL,
    DatumSparovania datetime NULL,
    PoslenaKalibracia datetime NULL,
    NazovDielne nvarchar(100) NULL,
    AdresaDielne nvarchar(200) NULL,
    KrajinaRegistracie nvarchar(50) NULL
);

-- A vehicle's activities (same codes as Driver_Activity), with the driver and the site;
-- CurrentSiteID is the site the vehicle was at (the vehicles list keeps it in its tags).
CREATE TABLE Vehicle_Activity (
    VehicleID int NOT NULL,
    SiteID int NOT NULL,
    CurrentSiteID int NULL,
    StartTime datetime NOT NULL,
    Duration int NOT NULL,
    Activity nvarchar(2) NOT NULL,
    DriverID int NULL,
    CurrentIncidentID int NULL
);
CREATE INDEX IX_Vehicle_Activity ON Vehicle_Activity (VehicleID, StartTime);

-- The vehicle unit's position records (glDs' tVehAct): RID the VehicleID, DAT the time, KM the
-- odometer, VLOC the GPS position ('latitude longitude', degrees), LOC the location's text (NULL
-- where the place has no name yet), DRV the DriverID of the driver.
CREATE TABLE tVehAct (
    RID int NOT NULL,
    DAT datetime NOT NULL,
    KM int NOT NULL,
    VLOC nvarchar(40) NULL,
    LOC nvarchar(100) NULL,
    DRV int NULL
);
CREATE INDEX IX_tVehAct ON tVehAct (RID, DAT);

-- The vehicle unit's speed, one sample a minute while the vehicle drives (glDs' tSpeed): RID the
-- VehicleID, DATUM the day, HOD and MIN the hour and minute, r the speed in km/h.
CREATE TABLE tSpeed (
    RID int NOT NULL,
    DATUM datetime NOT NULL,
    HOD int NOT NULL,
    MIN int NOT NULL,
    r int NOT NULL
);
CREATE INDEX IX_tSpeed ON tSpeed (RID, DATUM);

-- Incidents and the drivers' infringements recorded on them.
CREATE TABLE Incident (
    IncidentID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SiteID int NOT NULL
);

CREATE TABLE Infringements (
    DriverID int NOT NULL,
    IncidentID int NOT NULL
);

CREATE TABLE Company (
    CompanyID int NOT NULL PRIMARY KEY,
    Company nvarchar(100) NOT NULL
);

-- Companies the user assigns drivers and vehicles to.
CREATE TABLE tblCompanies (
    CompanyID int NOT NULL PRIMARY KEY,
    Parent int NOT NULL DEFAULT 0,
    Company nvarchar(100) NOT NULL
);

CREATE TABLE tblCompanies2Drivers (
    CompanyID int NOT NULL,
    DriverID int NOT NULL
);

CREATE TABLE tblCompanies2Vehicles (
    CompanyID int NOT NULL,
    VehicleID nvarchar(20) NOT NULL
);
