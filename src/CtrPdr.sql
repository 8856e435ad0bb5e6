-- CtrPdr's tables (PostgreSQL).

-- One row per workstation: the payroll screen writes the request, CtrPdr the status and progress.
CREATE TABLE REM_CONTROLE_CALCULO (
    NumeroEstacao         SMALLINT NOT NULL PRIMARY KEY,
    Status                SMALLINT,
    Operacao              SMALLINT,
    Modo                  SMALLINT,
    ProgFase              VARCHAR(250),
    ProgProcesso          VARCHAR(250),
    ProgPercLocal         SMALLINT,
    ProgPercGlobal        SMALLINT,
    ErroCodigo            INTEGER,
    ErroMensagem          VARCHAR(250),
    ErroOndeOcorreu       VARCHAR(30),
    ErroTipo              SMALLINT,
    Competencia           INTEGER,
    CodFolha              VARCHAR(20),
    CaracFolha            SMALLINT,
    DataInicioVigencia    DATE,
    CodCustomizacao       VARCHAR(20),
    DesprezaMovOriginal   SMALLINT,
    DeduzPAQFeriasPerdido SMALLINT,
    PermiteRescApropCalc  SMALLINT,
    Monitoracao           SMALLINT,
    CodAgrupamMatricula   VARCHAR(20),
    NumeroFilial          SMALLINT,
    SelCodCargo           VARCHAR(250),
    SelCodLotacao         VARCHAR(250),
    SelCodGPS             SMALLINT,
    SelCodSindicato       VARCHAR(250),
    SelTipoCalculo        SMALLINT,
    SelDataInicioIntervalo DATE,
    SelDataFimIntervalo   DATE,
    SelFeriasColetivas    SMALLINT,
    SelFerColTemAbono     SMALLINT,
    SelFerColTem13Salario SMALLINT,
    SelIDRescColetiva     VARCHAR(20),
    DataProcessamento     DATE,
    SelMatriculaInicial   INTEGER,
    SelMatriculaFinal     INTEGER,
    SelCodEmpresa         VARCHAR(3),
    SelMatriculas01       VARCHAR(250),
    SelMatriculas02       VARCHAR(250)
);

-- The modules' options (oFAD.CR_fGetOpcaoModulo).
CREATE TABLE SIS_OPCAO_MODULO (
    CodModulo SMALLINT NOT NULL,
    CodOpcao  SMALLINT NOT NULL,
    Valor     VARCHAR(250),
    PRIMARY KEY (CodModulo, CodOpcao)
);
