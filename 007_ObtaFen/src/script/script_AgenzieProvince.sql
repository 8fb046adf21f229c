-- Table AgenzieProvince of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [AgenzieProvince] (
    [IdAgenzia] int NULL,
    [IdProvincia] int NULL,
    [ScuoleSU] bit NULL,
    [ScuoleMM] bit NULL,
    [ScuoleEE] bit NULL,
    [CodEd] int NULL
);
