-- The system database that Main reads at its start, and its menu.
-- Run it once on an empty database: the system connection of Main (InfoGlobali.StringaConnessioneSystem).
-- Tables: as Libreria's LibreriaSystemContext maps them. Rows: the modules, one administrator profile and
-- its user ADMIN (no licence: the login takes it while the licence has no users; no password: the login
-- asks for a new one when the password is mandatory), and the menu: one group row for each hundred of part
-- folders and one row for each part with an entry page, whose programma names the part's assembly (= its
-- root namespace). With no Cartella, Main loads <NomeAssembly>.dll from its own folder and opens its
-- Page.xaml. Main's internal commands (the names of MainWindow.ZENRELORRichiamoInterno) have a programma
-- with no DLL, so that Main runs them itself: those of the menu under 'Generale', the others (clu...) by
-- name through Esegui.

CREATE TABLE [abilitazionistampe] (
    [Id] int NOT NULL IDENTITY,
    [DataEffettuazione] datetime2 NOT NULL,
    [Tipo] nvarchar(max) NULL,
    [TipoModulistica] tinyint NOT NULL,
    [Quantita] int NOT NULL,
    [Riferimento] nvarchar(max) NULL,
    CONSTRAINT [PK_abilitazionistampe] PRIMARY KEY ([Id])
);
GO


CREATE TABLE [accessi] (
    [IdPrimario] int NOT NULL IDENTITY,
    [Id] nvarchar(max) NULL,
    [UltimoAccesso] datetime2 NOT NULL,
    [Utente] nvarchar(max) NULL,
    [PercorsoCopie] nvarchar(max) NULL,
    [IdDepositoPredefinito] int NULL,
    [NomeScanner] nvarchar(max) NULL,
    [DocumentoVenditaBanco] nvarchar(max) NULL,
    [DocumentoVenditaBancoFt] nvarchar(max) NULL,
    [swTastiera] bit NULL,
    [LicenzaUso] int NULL,
    CONSTRAINT [PK_accessi] PRIMARY KEY ([IdPrimario])
);
GO


CREATE TABLE [cliente] (
    [Id] tinyint NOT NULL,
    [RagionprineVane] nvarchar(max) NULL,
    [LicenzaUso] int NOT NULL,
    [NrPostazioni] tinyint NOT NULL,
    [CodiceInternet] nvarchar(max) NULL,
    [PasswordInternet] nvarchar(max) NULL,
    [Attivazione] nvarchar(max) NULL,
    [swScaricoTabelle] bit NULL,
    [CodiceEdotto] nvarchar(max) NULL,
    [PasswordEdotto] nvarchar(max) NULL,
    [NumeroCedoliniAnno] int NULL,
    [swPasswordObbligatoria] bit NULL,
    [swLogAccessi] bit NULL,
    [DataUltimaCopia] datetime2 NULL,
    [SerialeAttivazione] nvarchar(max) NULL,
    [swCloud] bit NULL,
    [NumeroAziendeGaeDocumenti] int NULL,
    CONSTRAINT [PK_cliente] PRIMARY KEY ([Id])
);
GO


CREATE TABLE [dgprocedura] (
    [Id] int NOT NULL IDENTITY,
    [LicenzaUso] int NOT NULL,
    [UltimaNotifica] int NULL,
    [LunghezzaMinimaPassword] tinyint NULL,
    [PasswordLettereMaiuscole] tinyint NULL,
    [PasswordLettereMinuscole] tinyint NULL,
    [PasswordNumeri] tinyint NULL,
    [PasswordCaratteriSpeciali] tinyint NULL,
    [PasswordMinimoRegole] tinyint NULL,
    CONSTRAINT [PK_dgprocedura] PRIMARY KEY ([Id])
);
GO


CREATE TABLE [formule] (
    [Id] int NOT NULL IDENTITY,
    [Tipo] nvarchar(max) NULL,
    [Nome] nvarchar(max) NULL,
    [LicenzaUso] int NULL,
    [FileAllegato] nvarchar(max) NULL,
    [FileSecondario] nvarchar(max) NULL,
    [Data] datetime2 NOT NULL,
    [Area] nvarchar(max) NULL,
    CONSTRAINT [PK_formule] PRIMARY KEY ([Id])
);
GO


CREATE TABLE [gruppidebug] (
    [Id] int NOT NULL IDENTITY,
    [NomeGruppo] nvarchar(max) NULL,
    [LicenzaUso] int NOT NULL,
    CONSTRAINT [PK_gruppidebug] PRIMARY KEY ([Id])
);
GO


CREATE TABLE [gruppilicenza] (
    [Id] int NOT NULL IDENTITY,
    [LicenzaUso] int NOT NULL,
    [NomeGruppo] nvarchar(max) NULL,
    [Utente] nvarchar(max) NULL,
    CONSTRAINT [PK_gruppilicenza] PRIMARY KEY ([Id])
);
GO


CREATE TABLE [layoutlistview] (
    [Id] int NOT NULL IDENTITY,
    [Utente] nvarchar(max) NULL,
    [Programma] nvarchar(max) NULL,
    [UC] nvarchar(max) NULL,
    [NomeLista] nvarchar(max) NULL,
    [OrdinamentoCampi] nvarchar(max) NULL,
    CONSTRAINT [PK_layoutlistview] PRIMARY KEY ([Id])
);
GO


CREATE TABLE [locktabella] (
    [NomeDataBase] nvarchar(450) NOT NULL,
    [NomeTerminale] nvarchar(450) NOT NULL,
    [NomeTabella] nvarchar(450) NOT NULL,
    [IDRecord] nvarchar(450) NOT NULL,
    [LicenzaUso] int NOT NULL,
    [NomeUtente] nvarchar(max) NULL,
    [DataBlocco] datetime2 NOT NULL,
    CONSTRAINT [PK_locktabella] PRIMARY KEY ([NomeDataBase], [NomeTerminale], [NomeTabella], [IDRecord], [LicenzaUso])
);
GO


CREATE TABLE [moduli] (
    [Id] tinyint NOT NULL,
    [Descrizione] nvarchar(max) NULL,
    [Sigla] nvarchar(max) NULL,
    [DataScadenza] datetime2 NULL,
    [Icona] nvarchar(max) NULL,
    [ModuloSecondario] bit NULL,
    CONSTRAINT [PK_moduli] PRIMARY KEY ([Id])
);
GO


CREATE TABLE [programmi] (
    [Id] smallint NOT NULL IDENTITY,
    [Alias] nvarchar(max) NULL,
    [NomeAssembly] nvarchar(max) NULL,
    [Cartella] nvarchar(max) NULL,
    [Icona] nvarchar(max) NULL,
    [Tooltip] nvarchar(max) NULL,
    CONSTRAINT [PK_programmi] PRIMARY KEY ([Id])
);
GO


CREATE TABLE [releaseprg] (
    [Id] int NOT NULL IDENTITY,
    [Versione] nvarchar(max) NULL,
    [DataInstallazione] datetime2 NULL,
    [Username] nvarchar(max) NULL,
    [LicenzaUso] int NULL,
    CONSTRAINT [PK_releaseprg] PRIMARY KEY ([Id])
);
GO


CREATE TABLE [skin] (
    [ID] tinyint NOT NULL,
    [Descrizione] nvarchar(max) NULL,
    CONSTRAINT [PK_skin] PRIMARY KEY ([ID])
);
GO


CREATE TABLE [moduliattivi] (
    [Id] int NOT NULL IDENTITY,
    [IdModulo] tinyint NOT NULL,
    [LicenzaUso] int NOT NULL,
    [DataScadenza] datetime2 NULL,
    CONSTRAINT [PK_moduliattivi] PRIMARY KEY ([Id]),
    CONSTRAINT [FK_moduliattivi_moduli_IdModulo] FOREIGN KEY ([IdModulo]) REFERENCES [moduli] ([Id]) ON DELETE CASCADE
);
GO


CREATE TABLE [profili] (
    [Id] smallint NOT NULL IDENTITY,
    [ModuloPredefinito] tinyint NULL,
    [LicenzaUso] int NOT NULL,
    [Descrizione] nvarchar(max) NULL,
    [AbilitazioneUpdate] bit NULL,
    [swMagModificaDocContabilizzato] bit NULL,
    [swMagVenditaSottocosto] bit NULL,
    CONSTRAINT [PK_profili] PRIMARY KEY ([Id]),
    CONSTRAINT [FK_profili_moduli_ModuloPredefinito] FOREIGN KEY ([ModuloPredefinito]) REFERENCES [moduli] ([Id])
);
GO


CREATE TABLE [logaccessi] (
    [Id] int NOT NULL IDENTITY,
    [IdAccessi] nvarchar(max) NULL,
    [DataOperazione] datetime2 NOT NULL,
    [CodiceUtente] nvarchar(max) NULL,
    [TipoOperazione] nvarchar(max) NULL,
    [IdProgramma] smallint NULL,
    [NomeDatabase] nvarchar(max) NULL,
    [LicenzaUso] int NULL,
    CONSTRAINT [PK_logaccessi] PRIMARY KEY ([Id]),
    CONSTRAINT [FK_logaccessi_programmi_IdProgramma] FOREIGN KEY ([IdProgramma]) REFERENCES [programmi] ([Id])
);
GO


CREATE TABLE [tabmenu] (
    [Id] int NOT NULL IDENTITY,
    [IdModulo] tinyint NOT NULL,
    [IdParent] int NOT NULL,
    [IdProgramma] smallint NULL,
    [Ordine] tinyint NOT NULL,
    [Descrizione] nvarchar(max) NULL,
    [StatusBar] nvarchar(max) NULL,
    [Separatore] bit NULL,
    [IdModuloSecondario] tinyint NULL,
    CONSTRAINT [PK_tabmenu] PRIMARY KEY ([Id]),
    CONSTRAINT [FK_tabmenu_moduli_IdModulo] FOREIGN KEY ([IdModulo]) REFERENCES [moduli] ([Id]) ON DELETE CASCADE,
    CONSTRAINT [FK_tabmenu_programmi_IdProgramma] FOREIGN KEY ([IdProgramma]) REFERENCES [programmi] ([Id])
);
GO


CREATE TABLE [moduliattivianno] (
    [Id] int NOT NULL IDENTITY,
    [IdModuliAttivi] int NOT NULL,
    [Anno] int NOT NULL,
    [DataScadenza] datetime2 NOT NULL,
    [Quantita] int NULL,
    [CheckSum] nvarchar(max) NULL,
    CONSTRAINT [PK_moduliattivianno] PRIMARY KEY ([Id]),
    CONSTRAINT [FK_moduliattivianno_moduliattivi_IdModuliAttivi] FOREIGN KEY ([IdModuliAttivi]) REFERENCES [moduliattivi] ([Id]) ON DELETE CASCADE
);
GO


CREATE TABLE [moduliprofili] (
    [Id] int NOT NULL IDENTITY,
    [IdProfilo] smallint NOT NULL,
    [IdModulo] tinyint NOT NULL,
    CONSTRAINT [PK_moduliprofili] PRIMARY KEY ([Id]),
    CONSTRAINT [FK_moduliprofili_moduli_IdModulo] FOREIGN KEY ([IdModulo]) REFERENCES [moduli] ([Id]) ON DELETE CASCADE,
    CONSTRAINT [FK_moduliprofili_profili_IdProfilo] FOREIGN KEY ([IdProfilo]) REFERENCES [profili] ([Id]) ON DELETE CASCADE
);
GO


CREATE TABLE [utenti] (
    [Id] int NOT NULL IDENTITY,
    [Codice] nvarchar(max) NULL,
    [Descrizione] nvarchar(max) NULL,
    [Password] nvarchar(max) NULL,
    [ValiditaPassword] smallint NULL,
    [ScadenzaPassword] datetime2 NULL,
    [DataPassword] datetime2 NULL,
    [IdProfilo] smallint NOT NULL,
    [IdSkin] tinyint NULL,
    [IdTecnico] int NULL,
    [TipoRicercaAnagrafica] nvarchar(max) NULL,
    [GruppoCorrente] nvarchar(max) NULL,
    [IdAziendaCorrente] smallint NULL,
    [IdAttivitaCorrente] int NULL,
    [MeseCorrente] int NULL,
    [AnnoCorrente] int NULL,
    [CoefficienteZoomVisualizzazioneBooking] int NULL,
    [LicenzaUso] int NULL,
    [swAbilitatoApp] bit NULL,
    [swDisabilitaModificaEventi] bit NULL,
    [swDisabilitaModificaPrezzi] bit NULL,
    CONSTRAINT [PK_utenti] PRIMARY KEY ([Id]),
    CONSTRAINT [FK_utenti_profili_IdProfilo] FOREIGN KEY ([IdProfilo]) REFERENCES [profili] ([Id]) ON DELETE CASCADE
);
GO


CREATE TABLE [menuprofili] (
    [Id] int NOT NULL IDENTITY,
    [IdProfilo] smallint NOT NULL,
    [IdMenu] int NOT NULL,
    [Status] bit NULL,
    CONSTRAINT [PK_menuprofili] PRIMARY KEY ([Id]),
    CONSTRAINT [FK_menuprofili_profili_IdProfilo] FOREIGN KEY ([IdProfilo]) REFERENCES [profili] ([Id]) ON DELETE CASCADE,
    CONSTRAINT [FK_menuprofili_tabmenu_IdMenu] FOREIGN KEY ([IdMenu]) REFERENCES [tabmenu] ([Id]) ON DELETE CASCADE
);
GO


CREATE INDEX [IX_logaccessi_IdProgramma] ON [logaccessi] ([IdProgramma]);
GO


CREATE INDEX [IX_menuprofili_IdMenu] ON [menuprofili] ([IdMenu]);
GO


CREATE INDEX [IX_menuprofili_IdProfilo] ON [menuprofili] ([IdProfilo]);
GO


CREATE INDEX [IX_moduliattivi_IdModulo] ON [moduliattivi] ([IdModulo]);
GO


CREATE INDEX [IX_moduliattivianno_IdModuliAttivi] ON [moduliattivianno] ([IdModuliAttivi]);
GO


CREATE INDEX [IX_moduliprofili_IdModulo] ON [moduliprofili] ([IdModulo]);
GO


CREATE INDEX [IX_moduliprofili_IdProfilo] ON [moduliprofili] ([IdProfilo]);
GO


CREATE INDEX [IX_profili_ModuloPredefinito] ON [profili] ([ModuloPredefinito]);
GO


CREATE INDEX [IX_tabmenu_IdModulo] ON [tabmenu] ([IdModulo]);
GO


CREATE INDEX [IX_tabmenu_IdProgramma] ON [tabmenu] ([IdProgramma]);
GO


CREATE INDEX [IX_utenti_IdProfilo] ON [utenti] ([IdProfilo]);
GO

INSERT INTO [moduli] ([Id], [Descrizione], [Sigla]) VALUES (1, N'Generale', N'GEN');
INSERT INTO [moduli] ([Id], [Descrizione], [Sigla]) VALUES (100, N'Comune a tutti i moduli', N'COM');
GO
SET IDENTITY_INSERT [profili] ON;
INSERT INTO [profili] ([Id], [ModuloPredefinito], [Descrizione], [AbilitazioneUpdate], [LicenzaUso]) VALUES (1, 1, N'Amministratore', 1, 0);
SET IDENTITY_INSERT [profili] OFF;
INSERT INTO [moduliprofili] ([IdProfilo], [IdModulo]) VALUES (1, 1);
INSERT INTO [utenti] ([Codice], [Descrizione], [Password], [IdProfilo], [LicenzaUso]) VALUES (N'ADMIN', N'Amministratore', N'', 1, NULL);
GO
SET IDENTITY_INSERT [programmi] ON;
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1, N'ChiusureAnnuali'); -- 002_ChiusureAnnuali
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (2, N'InterrogazioneListini'); -- 003_InterrogazioneListini
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (3, N'ConfrontoReparti'); -- 004_ConfrontoReparti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (4, N'StampaRitardi'); -- 005_StampaRitardi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (5, N'SpeseBancarie'); -- 006_SpeseBancarie
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (6, N'CostoLavoro'); -- 007_CostoLavoro
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (7, N'HACCP'); -- 008_HACCP
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (8, N'Memorandum'); -- 009_Memorandum
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (9, N'CancellazioneCassa'); -- 010_CancellazioneCassa
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (10, N'Fatturazionedifferita'); -- 011_Fatturazionedifferita
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (11, N'QuoteFondo'); -- 012_QuoteFondo
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (12, N'CodiciF24'); -- 013_CodiciF24
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (13, N'Primanota'); -- 014_Primanota
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (14, N'SituazioneScadenzeLottiMatricole'); -- 015_SituazioneScadenzeLottiMatricole
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (15, N'MovimentiDelGiorno'); -- 016_MovimentiDelGiorno
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (16, N'Agenda'); -- 017_Agenda
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (17, N'Accise'); -- 018_Accise
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (18, N'RaggruppamentoArticoli'); -- 019_RaggruppamentoArticoli
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (19, N'AnalisiProduzione'); -- 020_AnalisiProduzione
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (20, N'DatiIstat'); -- 021_DatiIstat
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (21, N'ElencoMinori'); -- 022_ElencoMinori
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (22, N'StampaPrimaNota'); -- 023_StampaPrimaNota
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (23, N'StatsInterventi'); -- 024_StatsInterventi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (24, N'BilancioCEE'); -- 025_BilancioCEE
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (25, N'TableauMatrimoni'); -- 027_TableauMatrimoni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (26, N'RichiestaServiziApp'); -- 028_RichiestaServiziApp
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (27, N'DocumentiMagazzino'); -- 029_DocumentiMagazzino
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (28, N'Presenze'); -- 030_Presenze
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1031, N'NotaSpese'); -- 031_NotaSpese
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (29, N'ClientiInterno'); -- 032_ClientiInterno
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (30, N'GPDifferenzeTimbrature'); -- 033_GPDifferenzeTimbrature
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (31, N'NumerazioneFogli'); -- 034_NumerazioneFogli
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (32, N'MovimentiMagazzino'); -- 035_MovimentiMagazzino
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (33, N'EntitaAddebito'); -- 036_EntitaAddebito
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (34, N'DatiModulo'); -- 037_DatiModulo
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (35, N'SituazioneVuoti'); -- 038_SituazioneVuoti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (36, N'GruppiMerceologici'); -- 039_GruppiMerceologici
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (37, N'Sian'); -- 040_Sian
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (301, N'Annotazioni'); -- 041_Annotazioni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (38, N'FondiPensione'); -- 042_FondiPensione
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (39, N'TaglieColoriTb'); -- 043_TaglieColoriTb
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (40, N'SediEnti'); -- 044_SediEnti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (41, N'ClientiFornitori'); -- 045_ClientiFornitori
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (42, N'Tabulato'); -- 046_Tabulato
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (43, N'TableauEventi'); -- 047_TableauEventi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (44, N'CalcoloCedolini'); -- 049_CalcoloCedolini
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (45, N'CtrHotel'); -- 051_CtrHotel
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (46, N'BilancioConsuntivo'); -- 052_BilancioConsuntivo
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (47, N'GPStatisticaPresenze'); -- 054_GPStatisticaPresenze
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (48, N'GestioneDatabase'); -- 055_GestioneDatabase
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (49, N'Attivazione'); -- 056_Attivazione
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (50, N'GiustificativiAssenze'); -- 057_GiustificativiAssenze
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (51, N'TipiIncentiviINPS'); -- 058_TipiIncentiviINPS
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (52, N'ModificaCedolini'); -- 059_ModificaCedolini
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (53, N'GPDipendentiPresentiAssenti'); -- 060_GPDipendentiPresentiAssenti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (54, N'Certificazioni'); -- 061_Certificazioni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (55, N'StampaMalattie'); -- 062_StampaMalattie
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1064, N'Fatturato.VVModel'); -- 064_FatturatoVVModel
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (56, N'Corrispettivi'); -- 065_Corrispettivi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (57, N'DatiGeneraliEffetti'); -- 066_DatiGeneraliEffetti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (58, N'Rubrica'); -- 067_Rubrica
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (59, N'Deposito'); -- 069_Deposito
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (60, N'Postazioni'); -- 071_Postazioni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (61, N'Caaf'); -- 072_Caaf
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (62, N'Regioni'); -- 073_Regioni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (63, N'GiornaleBollato'); -- 075_GiornaleBollato
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (64, N'InvioDatiFatture'); -- 076_InvioDatiFatture
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (65, N'SettoriAttivita'); -- 077_SettoriAttivita
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (66, N'AnticipazioneTFRLorda'); -- 078_AnticipazioneTFRLorda
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (67, N'DatiProcedura'); -- 079_DatiProcedura
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (296, N'IvaPeriodica'); -- 080_IvaPeriodica
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (68, N'StudiSettore'); -- 081_StudiSettore
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (69, N'Confrontoprezzi'); -- 082_Confrontoprezzi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (70, N'AutoliquidazioneInail'); -- 083_AutoliquidazioneInail
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (295, N'AccontoIva'); -- 084_AccontoIva
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1085, N'StatisticheOccupazione.VVModel'); -- 085_StatisticheOccupazioneVVModel
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1086, N'DettaglioPresenze'); -- 086_DettaglioPresenze
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (71, N'FatturazioneElettronica'); -- 087_FatturazioneElettronica
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (72, N'PartenzeArrivi'); -- 088_PartenzeArrivi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (73, N'NuovoEsercizio'); -- 089_NuovoEsercizio
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (74, N'FAgricoli'); -- 091_FAgricoli
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (75, N'ElencoPartiti'); -- 092_ElencoPartiti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (76, N'RinumerazioneProtocolli'); -- 093_RinumerazioneProtocolli
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (77, N'Situazioneordini'); -- 094_Situazioneordini
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (78, N'RiassuntoMensile'); -- 095_RiassuntoMensile
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (79, N'TipologieRisorse'); -- 096_TipologieRisorse
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (80, N'SchedeNotifica'); -- 097_SchedeNotifica
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (81, N'TfrStorico'); -- 099_TfrStorico
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (82, N'Produttori'); -- 100_Produttori
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (83, N'ControlloPrimaNota'); -- 101_ControlloPrimaNota
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (84, N'RiepilogoCentri'); -- 102_RiepilogoCentri
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (85, N'ExportCPAzienda'); -- 103_ExportCPAzienda
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (86, N'StatisticheNazionalita'); -- 104_StatisticheNazionalita
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (87, N'RiassuntoGiornaliero'); -- 106_RiassuntoGiornaliero
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (88, N'DichiarazioneRedditi'); -- 107_DichiarazioneRedditi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (89, N'Comunicazioni730'); -- 108_Comunicazioni730
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1109, N'ContattiCommerciali'); -- 109_ContattiCommerciali
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (90, N'AutorizzazioniCIG'); -- 111_AutorizzazioniCIG
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (91, N'ConsolidamentoCedolini'); -- 113_ConsolidamentoCedolini
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (92, N'CancellazioneAzienda'); -- 114_CancellazioneAzienda
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (93, N'EsportazioneCP'); -- 115_EsportazioneCP
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (94, N'PianoConti'); -- 116_PianoConti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (95, N'ServiziParcellazione'); -- 117_ServiziParcellazione
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (96, N'Causalicontabili'); -- 118_Causalicontabili
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (97, N'GPEsportazionePresenze'); -- 119_GPEsportazionePresenze
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (98, N'RitenuteAltriEnti'); -- 120_RitenuteAltriEnti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (99, N'PlafondAcquisti'); -- 121_PlafondAcquisti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (100, N'ScontiSupplementi'); -- 122_ScontiSupplementi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (101, N'ChiusuraGiornaliera'); -- 123_ChiusuraGiornaliera
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (102, N'VociAmmortamento'); -- 124_VociAmmortamento
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (103, N'Disponibilita'); -- 125_Disponibilita
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (104, N'Province'); -- 126_Province
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (105, N'Cmp'); -- 127_Cmp
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (106, N'FTPAggiornamenti'); -- 128_FTPAggiornamenti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (107, N'MovimentazioneArticoli'); -- 129_MovimentazioneArticoli
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (108, N'Fatturazione'); -- 130_Fatturazione
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (109, N'StatisticaVociCedolino'); -- 131_StatisticaVociCedolino
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (110, N'Addebiti'); -- 132_Addebiti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (111, N'AnticipoPrenotazioni'); -- 133_AnticipoPrenotazioni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1134, N'Prenotazioni'); -- 134_Prenotazioni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (112, N'TipologiaPasti'); -- 135_TipologiaPasti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (113, N'CalcoliMensili'); -- 136_CalcoliMensili
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (114, N'Comuni'); -- 137_Comuni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (115, N'RiepilogoPeriodo'); -- 139_RiepilogoPeriodo
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (116, N'EffettiInsoluti'); -- 140_EffettiInsoluti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (117, N'Stampanti'); -- 141_Stampanti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (118, N'ContributiDomestici'); -- 142_ContributiDomestici
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (119, N'MatrimoniEventi'); -- 143_MatrimoniEventi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (120, N'StampaEventi'); -- 145_StampaEventi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (121, N'CassaHotel'); -- 146_CassaHotel
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (122, N'DatiVariPaghe'); -- 147_DatiVariPaghe
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (123, N'ContabilizzazioneDistinte'); -- 148_ContabilizzazioneDistinte
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (124, N'BancaOre'); -- 149_BancaOre
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (125, N'EstrattoContoIva'); -- 151_EstrattoContoIva
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (126, N'AcquisizioneFrontOffice'); -- 152_AcquisizioneFrontOffice
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (127, N'ComunicazionePolivalente'); -- 153_ComunicazionePolivalente
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (128, N'CancellationPolicy'); -- 155_CancellationPolicy
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (129, N'CodiciOrario'); -- 156_CodiciOrario
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (130, N'Nazioni'); -- 157_Nazioni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (131, N'ProspettiContabili'); -- 158_ProspettiContabili
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (132, N'ChiusuraMagazzino'); -- 159_ChiusuraMagazzino
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (133, N'GestioneEffetti'); -- 162_GestioneEffetti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (134, N'GestioneQuery'); -- 163_GestioneQuery
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1164, N'Condomini'); -- 164_Condomini
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (135, N'GestioneTabelle'); -- 166_GestioneTabelle
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (136, N'ProspettiTFR'); -- 167_ProspettiTFR
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (137, N'AccontiCedolini'); -- 168_AccontiCedolini
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1171, N'LibroUnico'); -- 171_LibroUnico
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (138, N'TerminaliBarCode'); -- 172_TerminaliBarCode
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (139, N'Vettori'); -- 173_Vettori
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1174, N'Tributi'); -- 174_Tributi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (140, N'CasseEdili'); -- 175_CasseEdili
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (141, N'Domestici'); -- 176_Domestici
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (142, N'QuoteSindacali'); -- 177_QuoteSindacali
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (143, N'TipiMaggiorazione'); -- 178_TipiMaggiorazione
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (144, N'PastiErogati'); -- 180_PastiErogati
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (145, N'TableauRisorse'); -- 181_TableauRisorse
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (146, N'Statistichemensili'); -- 183_Statistichemensili
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (147, N'EstrazioneEffetti'); -- 184_EstrazioneEffetti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (148, N'DGParcellazione'); -- 185_DGParcellazione
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (149, N'Deleghe'); -- 186_Deleghe
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (150, N'Etichette'); -- 188_Etichette
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (151, N'Modellicontabili'); -- 189_Modellicontabili
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (152, N'AnagraficaOspiti'); -- 190_AnagraficaOspiti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (153, N'LordoNetto'); -- 191_LordoNetto
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (154, N'Venditabanco'); -- 192_Venditabanco
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (155, N'LetteraAccompagnatoria'); -- 193_LetteraAccompagnatoria
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (297, N'CalcoloParcellazione'); -- 194_CalcoloParcellazione
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (156, N'TipiIncasso'); -- 195_TipiIncasso
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (157, N'Conai'); -- 196_Conai
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (158, N'Giacenze'); -- 197_Giacenze
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (159, N'CalcoloULA'); -- 198_CalcoloULA
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (160, N'CaratteristicheRisorse'); -- 199_CaratteristicheRisorse
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (161, N'TabelleIrpef'); -- 200_TabelleIrpef
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (162, N'Codiciiva'); -- 202_Codiciiva
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (163, N'CreditiGiornalieri'); -- 203_CreditiGiornalieri
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (164, N'SituazioneMagazzino'); -- 204_SituazioneMagazzino
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (165, N'SituazioneCamere'); -- 205_SituazioneCamere
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (166, N'GestionePuntiAddebitoStatistiche'); -- 206_GestionePuntiAddebitoStatistiche
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (167, N'SchedaArticolo'); -- 207_SchedaArticolo
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (168, N'ControlliTelematici'); -- 208_ControlliTelematici
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (169, N'ListaNetti'); -- 209_ListaNetti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (170, N'CodiciPresenza'); -- 211_CodiciPresenza
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (171, N'SituazioneFerie'); -- 213_SituazioneFerie
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1214, N'GPStampaCartellino'); -- 214_GPStampaCartellino
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (172, N'Arrivi'); -- 215_Arrivi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (173, N'Numerazioni'); -- 216_Numerazioni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (174, N'EsportaWeb'); -- 217_EsportaWeb
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (175, N'GestioneCopie'); -- 218_GestioneCopie
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (176, N'AcquisizioneTimbrature'); -- 219_AcquisizioneTimbrature
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (300, N'Provvigioni'); -- 220_Provvigioni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (177, N'RegistratoreCassa'); -- 222_RegistratoreCassa
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (298, N'RateiRisconti.VVModel'); -- 223_RateiRiscontiVVModel
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (178, N'Utenti'); -- 224_Utenti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (179, N'SituazioneRatei'); -- 225_SituazioneRatei
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (180, N'TabulatoCIG'); -- 227_TabulatoCIG
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (181, N'CodiceFiscale'); -- 228_CodiceFiscale
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (182, N'ChannelManager'); -- 229_ChannelManager
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (183, N'LiquidazioneIva'); -- 230_LiquidazioneIva
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (184, N'Canali'); -- 231_Canali
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (185, N'AcquisizioneANF'); -- 232_AcquisizioneANF
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (186, N'Articoli'); -- 233_Articoli
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (187, N'OspitiStampa'); -- 234_OspitiStampa
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (188, N'Tecnici'); -- 235_Tecnici
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (189, N'PrezziNetti'); -- 236_PrezziNetti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (190, N'GestioneSospesi'); -- 237_GestioneSospesi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (191, N'Edilizia'); -- 238_Edilizia
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (192, N'GPStatisticaDipendenti'); -- 240_GPStatisticaDipendenti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (193, N'Profili'); -- 241_Profili
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (194, N'Inventario'); -- 243_Inventario
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (195, N'Professionisti'); -- 244_Professionisti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (196, N'ScontiFornitore'); -- 247_ScontiFornitore
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1248, N'FondoEst'); -- 248_FondoEst
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (197, N'RegistriIva'); -- 249_RegistriIva
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (198, N'RapportiLavoro'); -- 251_RapportiLavoro
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (199, N'RiepilogoCosti'); -- 253_RiepilogoCosti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (200, N'AnagraficaCespiti'); -- 254_AnagraficaCespiti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (201, N'TabelleAnf'); -- 256_TabelleAnf
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (202, N'Sindacati'); -- 257_Sindacati
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (203, N'RivalutazioneTFR'); -- 258_RivalutazioneTFR
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (204, N'CondominiMovimenti'); -- 259_CondominiMovimenti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (205, N'Aziende'); -- 261_Aziende
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (206, N'BudgetContabilita'); -- 262_BudgetContabilita
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (207, N'Stampadocumenti'); -- 264_Stampadocumenti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (208, N'Risorse'); -- 265_Risorse
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (209, N'GPTurni'); -- 266_GPTurni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (210, N'Dmag'); -- 267_Dmag
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (211, N'Sezionaliiva'); -- 268_Sezionaliiva
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (212, N'GestioneInterventi'); -- 269_GestioneInterventi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (299, N'ChiusuraEsercizio.VVModel'); -- 270_ChiusuraEsercizioVVModel
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (213, N'BasiCalcoloInail'); -- 271_BasiCalcoloInail
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (214, N'Conto'); -- 273_Conto
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (215, N'RiassuntoAnnuale'); -- 274_RiassuntoAnnuale
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (216, N'LivelliRetribuzioniANPAL'); -- 276_LivelliRetribuzioniANPAL
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (217, N'Irap'); -- 277_Irap
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (218, N'Promozioni'); -- 278_Promozioni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (219, N'Tableau'); -- 279_Tableau
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (220, N'Attivazioni'); -- 280_Attivazioni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (221, N'IvaPerCassa'); -- 282_IvaPerCassa
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (222, N'Planning'); -- 283_Planning
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (223, N'SituazioneAcconti'); -- 284_SituazioneAcconti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (224, N'Aggiornamenti'); -- 285_Aggiornamenti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (225, N'RiepilogoFatturato'); -- 286_RiepilogoFatturato
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (226, N'TipiDocumenti'); -- 287_TipiDocumenti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (227, N'SettoriContributivi'); -- 288_SettoriContributivi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (228, N'StampaBilancio'); -- 289_StampaBilancio
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (229, N'OccupazioneArchivi'); -- 291_OccupazioneArchivi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (230, N'QuadraIvaCassa'); -- 292_QuadraIvaCassa
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (231, N'TabellaImportFP'); -- 293_TabellaImportFP
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1294, N'PrevisioneIncassi'); -- 294_PrevisioneIncassi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1295, N'Agenti'); -- 295_Agenti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (232, N'Contratti'); -- 296_Contratti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (233, N'StudiHotel'); -- 297_StudiHotel
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (234, N'RichiestaInterventi'); -- 298_RichiestaInterventi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (235, N'LineeVenditeAcquisti'); -- 299_LineeVenditeAcquisti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (236, N'Ufficiiva'); -- 300_Ufficiiva
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (237, N'TrasformazioneTfr'); -- 301_TrasformazioneTfr
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (238, N'QuoteEnti'); -- 303_QuoteEnti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (239, N'EnoWeb'); -- 304_EnoWeb
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (240, N'VersamentiDipendenti'); -- 305_VersamentiDipendenti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (241, N'LogOperazioni'); -- 306_LogOperazioni
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (242, N'Intrastat'); -- 307_Intrastat
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (243, N'AbilitazioneSoftware'); -- 308_AbilitazioneSoftware
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (244, N'Reparti'); -- 309_Reparti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (245, N'MovimentiParcellazione'); -- 310_MovimentiParcellazione
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1311, N'DatiStatistici'); -- 311_DatiStatistici
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (246, N'GestoreStampe'); -- 312_GestoreStampe
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (247, N'CondizioniPagamento'); -- 313_CondizioniPagamento
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (248, N'CarteAddebito'); -- 314_CarteAddebito
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (249, N'AddebitoRapido'); -- 315_AddebitoRapido
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (250, N'ContiInCasa'); -- 316_ContiInCasa
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (251, N'Stampamovimenti'); -- 317_Stampamovimenti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (252, N'Controlloricezionefatture'); -- 318_Controlloricezionefatture
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (253, N'MatrimoniDateContatti'); -- 319_MatrimoniDateContatti
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (254, N'EntiBilaterali'); -- 320_EntiBilaterali
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (255, N'CreazioneOrdini'); -- 321_CreazioneOrdini
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (256, N'SchedeContabili'); -- 322_SchedeContabili
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (257, N'Uniemens'); -- 323_Uniemens
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (258, N'GPCalcoloDati'); -- 325_GPCalcoloDati
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (259, N'HouseKeeping'); -- 326_HouseKeeping
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (260, N'DatiTerminale'); -- 327_DatiTerminale
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (261, N'StampaMalattieEdili'); -- 329_StampaMalattieEdili
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (262, N'DichiarazioniAnnuali'); -- 330_DichiarazioniAnnuali
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (263, N'FasceSconto'); -- 331_FasceSconto
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (264, N'CodiciAtecofin'); -- 332_CodiciAtecofin
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (265, N'LibroScarico'); -- 333_LibroScarico
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (266, N'ElementiRetributivi'); -- 335_ElementiRetributivi
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (267, N'Banche'); -- 336_Banche
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (268, N'GPVisualizzaDati'); -- 337_GPVisualizzaDati
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (1338, N'PrevisioneProduzione'); -- 338_PrevisioneProduzione
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (269, N'Zone'); -- 339_Zone
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (270, N'UnitaMisure'); -- 340_UnitaMisure
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (271, N'Enpals'); -- 341_Enpals
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (272, N'GestioneVoli'); -- 342_GestioneVoli
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (273, N'cambioutente'); -- comando interno di Main, dal menu
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (274, N'cambiopassword'); -- comando interno di Main, dal menu
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (275, N'cambiogruppo'); -- comando interno di Main, dal menu
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (276, N'cambiomese'); -- comando interno di Main, dal menu
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (277, N'cambioazienda'); -- comando interno di Main, dal menu
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (278, N'visualizzatreemenu'); -- comando interno di Main, dal menu
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (279, N'extempor'); -- comando interno di Main, dal menu
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (280, N'informazioni'); -- comando interno di Main, dal menu
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (281, N'help'); -- comando interno di Main, dal menu
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (282, N'calcolatrice'); -- comando interno di Main, dal menu
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (283, N'teleassistenza'); -- comando interno di Main, dal menu
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (284, N'finanza'); -- comando interno di Main, dal menu
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (285, N'chiuditutto'); -- comando interno di Main, dal menu
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (286, N'clu'); -- comando interno di Main, per nome (Esegui)
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (287, N'eseguiscript'); -- comando interno di Main, per nome (Esegui)
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (288, N'sbloccalock'); -- comando interno di Main, per nome (Esegui)
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (289, N'db'); -- comando interno di Main, per nome (Esegui)
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (290, N'ppp'); -- comando interno di Main, per nome (Esegui)
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (291, N'toglisfondo'); -- comando interno di Main, per nome (Esegui)
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (292, N'cambiaclu'); -- comando interno di Main, per nome (Esegui)
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (293, N'tele'); -- comando interno di Main, per nome (Esegui)
INSERT INTO [programmi] ([Id], [NomeAssembly]) VALUES (294, N'mac'); -- comando interno di Main, per nome (Esegui)
SET IDENTITY_INSERT [programmi] OFF;
GO
SET IDENTITY_INSERT [tabmenu] ON;
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1, 100, 0, NULL, 1, N'Programmi 001-099');
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (2, 100, 1, 1, 1, N'ChiusureAnnuali'); -- 002_ChiusureAnnuali
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (3, 100, 1, 2, 2, N'InterrogazioneListini'); -- 003_InterrogazioneListini
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (4, 100, 1, 3, 3, N'ConfrontoReparti'); -- 004_ConfrontoReparti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (5, 100, 1, 4, 4, N'StampaRitardi'); -- 005_StampaRitardi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (6, 100, 1, 5, 5, N'SpeseBancarie'); -- 006_SpeseBancarie
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (7, 100, 1, 6, 6, N'CostoLavoro'); -- 007_CostoLavoro
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (8, 100, 1, 7, 7, N'HACCP'); -- 008_HACCP
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (9, 100, 1, 8, 8, N'Memorandum'); -- 009_Memorandum
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (10, 100, 1, 9, 9, N'CancellazioneCassa'); -- 010_CancellazioneCassa
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (11, 100, 1, 10, 10, N'Fatturazionedifferita'); -- 011_Fatturazionedifferita
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (12, 100, 1, 11, 11, N'QuoteFondo'); -- 012_QuoteFondo
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (13, 100, 1, 12, 12, N'CodiciF24'); -- 013_CodiciF24
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (14, 100, 1, 13, 13, N'Primanota'); -- 014_Primanota
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (15, 100, 1, 14, 14, N'SituazioneScadenzeLottiMatricole'); -- 015_SituazioneScadenzeLottiMatricole
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (16, 100, 1, 15, 15, N'MovimentiDelGiorno'); -- 016_MovimentiDelGiorno
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (17, 100, 1, 16, 16, N'Agenda'); -- 017_Agenda
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (18, 100, 1, 17, 17, N'Accise'); -- 018_Accise
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (19, 100, 1, 18, 18, N'RaggruppamentoArticoli'); -- 019_RaggruppamentoArticoli
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (20, 100, 1, 19, 19, N'AnalisiProduzione'); -- 020_AnalisiProduzione
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (21, 100, 1, 20, 20, N'DatiIstat'); -- 021_DatiIstat
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (22, 100, 1, 21, 21, N'ElencoMinori'); -- 022_ElencoMinori
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (23, 100, 1, 22, 22, N'StampaPrimaNota'); -- 023_StampaPrimaNota
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (24, 100, 1, 23, 23, N'StatsInterventi'); -- 024_StatsInterventi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (25, 100, 1, 24, 24, N'BilancioCEE'); -- 025_BilancioCEE
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (26, 100, 1, 25, 25, N'TableauMatrimoni'); -- 027_TableauMatrimoni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (27, 100, 1, 26, 26, N'RichiestaServiziApp'); -- 028_RichiestaServiziApp
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (28, 100, 1, 27, 27, N'DocumentiMagazzino'); -- 029_DocumentiMagazzino
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (29, 100, 1, 28, 28, N'Presenze'); -- 030_Presenze
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1031, 100, 1, 1031, 28, N'NotaSpese'); -- 031_NotaSpese
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (30, 100, 1, 29, 29, N'ClientiInterno'); -- 032_ClientiInterno
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (31, 100, 1, 30, 30, N'GPDifferenzeTimbrature'); -- 033_GPDifferenzeTimbrature
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (32, 100, 1, 31, 31, N'NumerazioneFogli'); -- 034_NumerazioneFogli
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (33, 100, 1, 32, 32, N'MovimentiMagazzino'); -- 035_MovimentiMagazzino
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (34, 100, 1, 33, 33, N'EntitaAddebito'); -- 036_EntitaAddebito
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (35, 100, 1, 34, 34, N'DatiModulo'); -- 037_DatiModulo
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (36, 100, 1, 35, 35, N'SituazioneVuoti'); -- 038_SituazioneVuoti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (37, 100, 1, 36, 36, N'GruppiMerceologici'); -- 039_GruppiMerceologici
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (38, 100, 1, 37, 37, N'Sian'); -- 040_Sian
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (297, 100, 1, 301, 37, N'Annotazioni'); -- 041_Annotazioni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (39, 100, 1, 38, 38, N'FondiPensione'); -- 042_FondiPensione
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (40, 100, 1, 39, 39, N'TaglieColoriTb'); -- 043_TaglieColoriTb
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (41, 100, 1, 40, 40, N'SediEnti'); -- 044_SediEnti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (42, 100, 1, 41, 41, N'ClientiFornitori'); -- 045_ClientiFornitori
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (43, 100, 1, 42, 42, N'Tabulato'); -- 046_Tabulato
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (44, 100, 1, 43, 43, N'TableauEventi'); -- 047_TableauEventi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (45, 100, 1, 44, 44, N'CalcoloCedolini'); -- 049_CalcoloCedolini
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (46, 100, 1, 45, 45, N'CtrHotel'); -- 051_CtrHotel
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (47, 100, 1, 46, 46, N'BilancioConsuntivo'); -- 052_BilancioConsuntivo
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (48, 100, 1, 47, 47, N'GPStatisticaPresenze'); -- 054_GPStatisticaPresenze
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (49, 100, 1, 48, 48, N'GestioneDatabase'); -- 055_GestioneDatabase
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (50, 100, 1, 49, 49, N'Attivazione'); -- 056_Attivazione
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (51, 100, 1, 50, 50, N'GiustificativiAssenze'); -- 057_GiustificativiAssenze
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (52, 100, 1, 51, 51, N'TipiIncentiviINPS'); -- 058_TipiIncentiviINPS
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (53, 100, 1, 52, 52, N'ModificaCedolini'); -- 059_ModificaCedolini
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (54, 100, 1, 53, 53, N'GPDipendentiPresentiAssenti'); -- 060_GPDipendentiPresentiAssenti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (55, 100, 1, 54, 54, N'Certificazioni'); -- 061_Certificazioni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (56, 100, 1, 55, 55, N'StampaMalattie'); -- 062_StampaMalattie
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1064, 100, 1, 1064, 55, N'Fatturato'); -- 064_FatturatoVVModel
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (57, 100, 1, 56, 56, N'Corrispettivi'); -- 065_Corrispettivi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (58, 100, 1, 57, 57, N'DatiGeneraliEffetti'); -- 066_DatiGeneraliEffetti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (59, 100, 1, 58, 58, N'Rubrica'); -- 067_Rubrica
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (60, 100, 1, 59, 59, N'Deposito'); -- 069_Deposito
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (61, 100, 1, 60, 60, N'Postazioni'); -- 071_Postazioni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (62, 100, 1, 61, 61, N'Caaf'); -- 072_Caaf
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (63, 100, 1, 62, 62, N'Regioni'); -- 073_Regioni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (64, 100, 1, 63, 63, N'GiornaleBollato'); -- 075_GiornaleBollato
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (65, 100, 1, 64, 64, N'InvioDatiFatture'); -- 076_InvioDatiFatture
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (66, 100, 1, 65, 65, N'SettoriAttivita'); -- 077_SettoriAttivita
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (67, 100, 1, 66, 66, N'AnticipazioneTFRLorda'); -- 078_AnticipazioneTFRLorda
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (68, 100, 1, 67, 67, N'DatiProcedura'); -- 079_DatiProcedura
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (292, 100, 1, 296, 67, N'IvaPeriodica'); -- 080_IvaPeriodica
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (69, 100, 1, 68, 68, N'StudiSettore'); -- 081_StudiSettore
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (70, 100, 1, 69, 69, N'Confrontoprezzi'); -- 082_Confrontoprezzi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (71, 100, 1, 70, 70, N'AutoliquidazioneInail'); -- 083_AutoliquidazioneInail
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (291, 100, 1, 295, 70, N'AccontoIva'); -- 084_AccontoIva
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1085, 100, 1, 1085, 70, N'StatisticheOccupazione'); -- 085_StatisticheOccupazioneVVModel
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1086, 100, 1, 1086, 70, N'DettaglioPresenze'); -- 086_DettaglioPresenze
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (72, 100, 1, 71, 71, N'FatturazioneElettronica'); -- 087_FatturazioneElettronica
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (73, 100, 1, 72, 72, N'PartenzeArrivi'); -- 088_PartenzeArrivi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (74, 100, 1, 73, 73, N'NuovoEsercizio'); -- 089_NuovoEsercizio
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (75, 100, 1, 74, 74, N'FAgricoli'); -- 091_FAgricoli
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (76, 100, 1, 75, 75, N'ElencoPartiti'); -- 092_ElencoPartiti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (77, 100, 1, 76, 76, N'RinumerazioneProtocolli'); -- 093_RinumerazioneProtocolli
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (78, 100, 1, 77, 77, N'Situazioneordini'); -- 094_Situazioneordini
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (79, 100, 1, 78, 78, N'RiassuntoMensile'); -- 095_RiassuntoMensile
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (80, 100, 1, 79, 79, N'TipologieRisorse'); -- 096_TipologieRisorse
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (81, 100, 1, 80, 80, N'SchedeNotifica'); -- 097_SchedeNotifica
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (82, 100, 1, 81, 81, N'TfrStorico'); -- 099_TfrStorico
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (83, 100, 0, NULL, 2, N'Programmi 100-199');
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (84, 100, 83, 82, 1, N'Produttori'); -- 100_Produttori
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (85, 100, 83, 83, 2, N'ControlloPrimaNota'); -- 101_ControlloPrimaNota
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (86, 100, 83, 84, 3, N'RiepilogoCentri'); -- 102_RiepilogoCentri
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (87, 100, 83, 85, 4, N'ExportCPAzienda'); -- 103_ExportCPAzienda
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (88, 100, 83, 86, 5, N'StatisticheNazionalita'); -- 104_StatisticheNazionalita
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (89, 100, 83, 87, 6, N'RiassuntoGiornaliero'); -- 106_RiassuntoGiornaliero
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (90, 100, 83, 88, 7, N'DichiarazioneRedditi'); -- 107_DichiarazioneRedditi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (91, 100, 83, 89, 8, N'Comunicazioni730'); -- 108_Comunicazioni730
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1109, 100, 83, 1109, 8, N'ContattiCommerciali'); -- 109_ContattiCommerciali
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (92, 100, 83, 90, 9, N'AutorizzazioniCIG'); -- 111_AutorizzazioniCIG
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (93, 100, 83, 91, 10, N'ConsolidamentoCedolini'); -- 113_ConsolidamentoCedolini
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (94, 100, 83, 92, 11, N'CancellazioneAzienda'); -- 114_CancellazioneAzienda
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (95, 100, 83, 93, 12, N'EsportazioneCP'); -- 115_EsportazioneCP
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (96, 100, 83, 94, 13, N'PianoConti'); -- 116_PianoConti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (97, 100, 83, 95, 14, N'ServiziParcellazione'); -- 117_ServiziParcellazione
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (98, 100, 83, 96, 15, N'Causalicontabili'); -- 118_Causalicontabili
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (99, 100, 83, 97, 16, N'GPEsportazionePresenze'); -- 119_GPEsportazionePresenze
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (100, 100, 83, 98, 17, N'RitenuteAltriEnti'); -- 120_RitenuteAltriEnti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (101, 100, 83, 99, 18, N'PlafondAcquisti'); -- 121_PlafondAcquisti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (102, 100, 83, 100, 19, N'ScontiSupplementi'); -- 122_ScontiSupplementi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (103, 100, 83, 101, 20, N'ChiusuraGiornaliera'); -- 123_ChiusuraGiornaliera
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (104, 100, 83, 102, 21, N'VociAmmortamento'); -- 124_VociAmmortamento
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (105, 100, 83, 103, 22, N'Disponibilita'); -- 125_Disponibilita
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (106, 100, 83, 104, 23, N'Province'); -- 126_Province
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (107, 100, 83, 105, 24, N'Cmp'); -- 127_Cmp
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (108, 100, 83, 106, 25, N'FTPAggiornamenti'); -- 128_FTPAggiornamenti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (109, 100, 83, 107, 26, N'MovimentazioneArticoli'); -- 129_MovimentazioneArticoli
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (110, 100, 83, 108, 27, N'Fatturazione'); -- 130_Fatturazione
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (111, 100, 83, 109, 28, N'StatisticaVociCedolino'); -- 131_StatisticaVociCedolino
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (112, 100, 83, 110, 29, N'Addebiti'); -- 132_Addebiti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (113, 100, 83, 111, 30, N'AnticipoPrenotazioni'); -- 133_AnticipoPrenotazioni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1134, 100, 83, 1134, 30, N'Prenotazioni'); -- 134_Prenotazioni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (114, 100, 83, 112, 31, N'TipologiaPasti'); -- 135_TipologiaPasti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (115, 100, 83, 113, 32, N'CalcoliMensili'); -- 136_CalcoliMensili
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (116, 100, 83, 114, 33, N'Comuni'); -- 137_Comuni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (117, 100, 83, 115, 34, N'RiepilogoPeriodo'); -- 139_RiepilogoPeriodo
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (118, 100, 83, 116, 35, N'EffettiInsoluti'); -- 140_EffettiInsoluti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (119, 100, 83, 117, 36, N'Stampanti'); -- 141_Stampanti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (120, 100, 83, 118, 37, N'ContributiDomestici'); -- 142_ContributiDomestici
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (121, 100, 83, 119, 38, N'MatrimoniEventi'); -- 143_MatrimoniEventi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (122, 100, 83, 120, 39, N'StampaEventi'); -- 145_StampaEventi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (123, 100, 83, 121, 40, N'CassaHotel'); -- 146_CassaHotel
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (124, 100, 83, 122, 41, N'DatiVariPaghe'); -- 147_DatiVariPaghe
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (125, 100, 83, 123, 42, N'ContabilizzazioneDistinte'); -- 148_ContabilizzazioneDistinte
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (126, 100, 83, 124, 43, N'BancaOre'); -- 149_BancaOre
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (127, 100, 83, 125, 44, N'EstrattoContoIva'); -- 151_EstrattoContoIva
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (128, 100, 83, 126, 45, N'AcquisizioneFrontOffice'); -- 152_AcquisizioneFrontOffice
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (129, 100, 83, 127, 46, N'ComunicazionePolivalente'); -- 153_ComunicazionePolivalente
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (130, 100, 83, 128, 47, N'CancellationPolicy'); -- 155_CancellationPolicy
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (131, 100, 83, 129, 48, N'CodiciOrario'); -- 156_CodiciOrario
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (132, 100, 83, 130, 49, N'Nazioni'); -- 157_Nazioni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (133, 100, 83, 131, 50, N'ProspettiContabili'); -- 158_ProspettiContabili
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (134, 100, 83, 132, 51, N'ChiusuraMagazzino'); -- 159_ChiusuraMagazzino
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (135, 100, 83, 133, 52, N'GestioneEffetti'); -- 162_GestioneEffetti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (136, 100, 83, 134, 53, N'GestioneQuery'); -- 163_GestioneQuery
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1164, 100, 83, 1164, 53, N'Condomini'); -- 164_Condomini
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (137, 100, 83, 135, 54, N'GestioneTabelle'); -- 166_GestioneTabelle
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (138, 100, 83, 136, 55, N'ProspettiTFR'); -- 167_ProspettiTFR
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (139, 100, 83, 137, 56, N'AccontiCedolini'); -- 168_AccontiCedolini
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1171, 100, 83, 1171, 56, N'LibroUnico'); -- 171_LibroUnico
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (140, 100, 83, 138, 57, N'TerminaliBarCode'); -- 172_TerminaliBarCode
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (141, 100, 83, 139, 58, N'Vettori'); -- 173_Vettori
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1174, 100, 83, 1174, 58, N'Tributi'); -- 174_Tributi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (142, 100, 83, 140, 59, N'CasseEdili'); -- 175_CasseEdili
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (143, 100, 83, 141, 60, N'Domestici'); -- 176_Domestici
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (144, 100, 83, 142, 61, N'QuoteSindacali'); -- 177_QuoteSindacali
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (145, 100, 83, 143, 62, N'TipiMaggiorazione'); -- 178_TipiMaggiorazione
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (146, 100, 83, 144, 63, N'PastiErogati'); -- 180_PastiErogati
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (147, 100, 83, 145, 64, N'TableauRisorse'); -- 181_TableauRisorse
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (148, 100, 83, 146, 65, N'Statistichemensili'); -- 183_Statistichemensili
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (149, 100, 83, 147, 66, N'EstrazioneEffetti'); -- 184_EstrazioneEffetti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (150, 100, 83, 148, 67, N'DGParcellazione'); -- 185_DGParcellazione
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (151, 100, 83, 149, 68, N'Deleghe'); -- 186_Deleghe
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (152, 100, 83, 150, 69, N'Etichette'); -- 188_Etichette
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (153, 100, 83, 151, 70, N'Modellicontabili'); -- 189_Modellicontabili
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (154, 100, 83, 152, 71, N'AnagraficaOspiti'); -- 190_AnagraficaOspiti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (155, 100, 83, 153, 72, N'LordoNetto'); -- 191_LordoNetto
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (156, 100, 83, 154, 73, N'Venditabanco'); -- 192_Venditabanco
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (157, 100, 83, 155, 74, N'LetteraAccompagnatoria'); -- 193_LetteraAccompagnatoria
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (293, 100, 83, 297, 74, N'CalcoloParcellazione'); -- 194_CalcoloParcellazione
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (158, 100, 83, 156, 75, N'TipiIncasso'); -- 195_TipiIncasso
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (159, 100, 83, 157, 76, N'Conai'); -- 196_Conai
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (160, 100, 83, 158, 77, N'Giacenze'); -- 197_Giacenze
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (161, 100, 83, 159, 78, N'CalcoloULA'); -- 198_CalcoloULA
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (162, 100, 83, 160, 79, N'CaratteristicheRisorse'); -- 199_CaratteristicheRisorse
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (163, 100, 0, NULL, 3, N'Programmi 200-299');
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (164, 100, 163, 161, 1, N'TabelleIrpef'); -- 200_TabelleIrpef
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (165, 100, 163, 162, 2, N'Codiciiva'); -- 202_Codiciiva
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (166, 100, 163, 163, 3, N'CreditiGiornalieri'); -- 203_CreditiGiornalieri
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (167, 100, 163, 164, 4, N'SituazioneMagazzino'); -- 204_SituazioneMagazzino
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (168, 100, 163, 165, 5, N'SituazioneCamere'); -- 205_SituazioneCamere
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (169, 100, 163, 166, 6, N'GestionePuntiAddebitoStatistiche'); -- 206_GestionePuntiAddebitoStatistiche
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (170, 100, 163, 167, 7, N'SchedaArticolo'); -- 207_SchedaArticolo
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (171, 100, 163, 168, 8, N'ControlliTelematici'); -- 208_ControlliTelematici
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (172, 100, 163, 169, 9, N'ListaNetti'); -- 209_ListaNetti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (173, 100, 163, 170, 10, N'CodiciPresenza'); -- 211_CodiciPresenza
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (174, 100, 163, 171, 11, N'SituazioneFerie'); -- 213_SituazioneFerie
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1214, 100, 163, 1214, 11, N'GPStampaCartellino'); -- 214_GPStampaCartellino
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (175, 100, 163, 172, 12, N'Arrivi'); -- 215_Arrivi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (176, 100, 163, 173, 13, N'Numerazioni'); -- 216_Numerazioni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (177, 100, 163, 174, 14, N'EsportaWeb'); -- 217_EsportaWeb
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (178, 100, 163, 175, 15, N'GestioneCopie'); -- 218_GestioneCopie
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (179, 100, 163, 176, 16, N'AcquisizioneTimbrature'); -- 219_AcquisizioneTimbrature
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (296, 100, 163, 300, 16, N'Provvigioni'); -- 220_Provvigioni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (180, 100, 163, 177, 17, N'RegistratoreCassa'); -- 222_RegistratoreCassa
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (294, 100, 163, 298, 17, N'RateiRisconti'); -- 223_RateiRiscontiVVModel
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (181, 100, 163, 178, 18, N'Utenti'); -- 224_Utenti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (182, 100, 163, 179, 19, N'SituazioneRatei'); -- 225_SituazioneRatei
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (183, 100, 163, 180, 20, N'TabulatoCIG'); -- 227_TabulatoCIG
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (184, 100, 163, 181, 21, N'CodiceFiscale'); -- 228_CodiceFiscale
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (185, 100, 163, 182, 22, N'ChannelManager'); -- 229_ChannelManager
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (186, 100, 163, 183, 23, N'LiquidazioneIva'); -- 230_LiquidazioneIva
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (187, 100, 163, 184, 24, N'Canali'); -- 231_Canali
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (188, 100, 163, 185, 25, N'AcquisizioneANF'); -- 232_AcquisizioneANF
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (189, 100, 163, 186, 26, N'Articoli'); -- 233_Articoli
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (190, 100, 163, 187, 27, N'OspitiStampa'); -- 234_OspitiStampa
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (191, 100, 163, 188, 28, N'Tecnici'); -- 235_Tecnici
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (192, 100, 163, 189, 29, N'PrezziNetti'); -- 236_PrezziNetti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (193, 100, 163, 190, 30, N'GestioneSospesi'); -- 237_GestioneSospesi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (194, 100, 163, 191, 31, N'Edilizia'); -- 238_Edilizia
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (195, 100, 163, 192, 32, N'GPStatisticaDipendenti'); -- 240_GPStatisticaDipendenti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (196, 100, 163, 193, 33, N'Profili'); -- 241_Profili
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (197, 100, 163, 194, 34, N'Inventario'); -- 243_Inventario
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (198, 100, 163, 195, 35, N'Professionisti'); -- 244_Professionisti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (199, 100, 163, 196, 36, N'ScontiFornitore'); -- 247_ScontiFornitore
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1248, 100, 163, 1248, 36, N'FondoEst'); -- 248_FondoEst
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (200, 100, 163, 197, 37, N'RegistriIva'); -- 249_RegistriIva
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (201, 100, 163, 198, 38, N'RapportiLavoro'); -- 251_RapportiLavoro
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (202, 100, 163, 199, 39, N'RiepilogoCosti'); -- 253_RiepilogoCosti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (203, 100, 163, 200, 40, N'AnagraficaCespiti'); -- 254_AnagraficaCespiti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (204, 100, 163, 201, 41, N'TabelleAnf'); -- 256_TabelleAnf
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (205, 100, 163, 202, 42, N'Sindacati'); -- 257_Sindacati
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (206, 100, 163, 203, 43, N'RivalutazioneTFR'); -- 258_RivalutazioneTFR
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (207, 100, 163, 204, 44, N'CondominiMovimenti'); -- 259_CondominiMovimenti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (208, 100, 163, 205, 45, N'Aziende'); -- 261_Aziende
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (209, 100, 163, 206, 46, N'BudgetContabilita'); -- 262_BudgetContabilita
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (210, 100, 163, 207, 47, N'Stampadocumenti'); -- 264_Stampadocumenti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (211, 100, 163, 208, 48, N'Risorse'); -- 265_Risorse
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (212, 100, 163, 209, 49, N'GPTurni'); -- 266_GPTurni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (213, 100, 163, 210, 50, N'Dmag'); -- 267_Dmag
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (214, 100, 163, 211, 51, N'Sezionaliiva'); -- 268_Sezionaliiva
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (215, 100, 163, 212, 52, N'GestioneInterventi'); -- 269_GestioneInterventi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (295, 100, 163, 299, 52, N'ChiusuraEsercizio'); -- 270_ChiusuraEsercizioVVModel
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (216, 100, 163, 213, 53, N'BasiCalcoloInail'); -- 271_BasiCalcoloInail
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (217, 100, 163, 214, 54, N'Conto'); -- 273_Conto
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (218, 100, 163, 215, 55, N'RiassuntoAnnuale'); -- 274_RiassuntoAnnuale
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (219, 100, 163, 216, 56, N'LivelliRetribuzioniANPAL'); -- 276_LivelliRetribuzioniANPAL
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (220, 100, 163, 217, 57, N'Irap'); -- 277_Irap
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (221, 100, 163, 218, 58, N'Promozioni'); -- 278_Promozioni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (222, 100, 163, 219, 59, N'Tableau'); -- 279_Tableau
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (223, 100, 163, 220, 60, N'Attivazioni'); -- 280_Attivazioni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (224, 100, 163, 221, 61, N'IvaPerCassa'); -- 282_IvaPerCassa
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (225, 100, 163, 222, 62, N'Planning'); -- 283_Planning
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (226, 100, 163, 223, 63, N'SituazioneAcconti'); -- 284_SituazioneAcconti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (227, 100, 163, 224, 64, N'Aggiornamenti'); -- 285_Aggiornamenti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (228, 100, 163, 225, 65, N'RiepilogoFatturato'); -- 286_RiepilogoFatturato
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (229, 100, 163, 226, 66, N'TipiDocumenti'); -- 287_TipiDocumenti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (230, 100, 163, 227, 67, N'SettoriContributivi'); -- 288_SettoriContributivi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (231, 100, 163, 228, 68, N'StampaBilancio'); -- 289_StampaBilancio
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (232, 100, 163, 229, 69, N'OccupazioneArchivi'); -- 291_OccupazioneArchivi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (233, 100, 163, 230, 70, N'QuadraIvaCassa'); -- 292_QuadraIvaCassa
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (234, 100, 163, 231, 71, N'TabellaImportFP'); -- 293_TabellaImportFP
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1294, 100, 163, 1294, 71, N'PrevisioneIncassi'); -- 294_PrevisioneIncassi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1295, 100, 163, 1295, 71, N'Agenti'); -- 295_Agenti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (235, 100, 163, 232, 72, N'Contratti'); -- 296_Contratti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (236, 100, 163, 233, 73, N'StudiHotel'); -- 297_StudiHotel
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (237, 100, 163, 234, 74, N'RichiestaInterventi'); -- 298_RichiestaInterventi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (238, 100, 163, 235, 75, N'LineeVenditeAcquisti'); -- 299_LineeVenditeAcquisti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (239, 100, 0, NULL, 4, N'Programmi 300-399');
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (240, 100, 239, 236, 1, N'Ufficiiva'); -- 300_Ufficiiva
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (241, 100, 239, 237, 2, N'TrasformazioneTfr'); -- 301_TrasformazioneTfr
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (242, 100, 239, 238, 3, N'QuoteEnti'); -- 303_QuoteEnti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (243, 100, 239, 239, 4, N'EnoWeb'); -- 304_EnoWeb
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (244, 100, 239, 240, 5, N'VersamentiDipendenti'); -- 305_VersamentiDipendenti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (245, 100, 239, 241, 6, N'LogOperazioni'); -- 306_LogOperazioni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (246, 100, 239, 242, 7, N'Intrastat'); -- 307_Intrastat
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (247, 100, 239, 243, 8, N'AbilitazioneSoftware'); -- 308_AbilitazioneSoftware
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (248, 100, 239, 244, 9, N'Reparti'); -- 309_Reparti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (249, 100, 239, 245, 10, N'MovimentiParcellazione'); -- 310_MovimentiParcellazione
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1311, 100, 239, 1311, 10, N'DatiStatistici'); -- 311_DatiStatistici
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (250, 100, 239, 246, 11, N'GestoreStampe'); -- 312_GestoreStampe
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (251, 100, 239, 247, 12, N'CondizioniPagamento'); -- 313_CondizioniPagamento
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (252, 100, 239, 248, 13, N'CarteAddebito'); -- 314_CarteAddebito
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (253, 100, 239, 249, 14, N'AddebitoRapido'); -- 315_AddebitoRapido
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (254, 100, 239, 250, 15, N'ContiInCasa'); -- 316_ContiInCasa
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (255, 100, 239, 251, 16, N'Stampamovimenti'); -- 317_Stampamovimenti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (256, 100, 239, 252, 17, N'Controlloricezionefatture'); -- 318_Controlloricezionefatture
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (257, 100, 239, 253, 18, N'MatrimoniDateContatti'); -- 319_MatrimoniDateContatti
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (258, 100, 239, 254, 19, N'EntiBilaterali'); -- 320_EntiBilaterali
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (259, 100, 239, 255, 20, N'CreazioneOrdini'); -- 321_CreazioneOrdini
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (260, 100, 239, 256, 21, N'SchedeContabili'); -- 322_SchedeContabili
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (261, 100, 239, 257, 22, N'Uniemens'); -- 323_Uniemens
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (262, 100, 239, 258, 23, N'GPCalcoloDati'); -- 325_GPCalcoloDati
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (263, 100, 239, 259, 24, N'HouseKeeping'); -- 326_HouseKeeping
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (264, 100, 239, 260, 25, N'DatiTerminale'); -- 327_DatiTerminale
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (265, 100, 239, 261, 26, N'StampaMalattieEdili'); -- 329_StampaMalattieEdili
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (266, 100, 239, 262, 27, N'DichiarazioniAnnuali'); -- 330_DichiarazioniAnnuali
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (267, 100, 239, 263, 28, N'FasceSconto'); -- 331_FasceSconto
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (268, 100, 239, 264, 29, N'CodiciAtecofin'); -- 332_CodiciAtecofin
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (269, 100, 239, 265, 30, N'LibroScarico'); -- 333_LibroScarico
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (270, 100, 239, 266, 31, N'ElementiRetributivi'); -- 335_ElementiRetributivi
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (271, 100, 239, 267, 32, N'Banche'); -- 336_Banche
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (272, 100, 239, 268, 33, N'GPVisualizzaDati'); -- 337_GPVisualizzaDati
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (1338, 100, 239, 1338, 33, N'PrevisioneProduzione'); -- 338_PrevisioneProduzione
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (273, 100, 239, 269, 34, N'Zone'); -- 339_Zone
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (274, 100, 239, 270, 35, N'UnitaMisure'); -- 340_UnitaMisure
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (275, 100, 239, 271, 36, N'Enpals'); -- 341_Enpals
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (276, 100, 239, 272, 37, N'GestioneVoli'); -- 342_GestioneVoli
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (277, 100, 0, NULL, 0, N'Generale');
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (278, 100, 277, 273, 1, N'Cambio utente'); -- cambioutente
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (279, 100, 277, 274, 2, N'Cambio password'); -- cambiopassword
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (280, 100, 277, 275, 3, N'Cambio gruppo'); -- cambiogruppo
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (281, 100, 277, 276, 4, N'Cambio mese'); -- cambiomese
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (282, 100, 277, 277, 5, N'Cambio azienda'); -- cambioazienda
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (283, 100, 277, 278, 6, N'Visualizza menu ad albero'); -- visualizzatreemenu
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (284, 100, 277, 279, 7, N'Esegui'); -- extempor
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (285, 100, 277, 280, 8, N'Informazioni'); -- informazioni
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (286, 100, 277, 281, 9, N'Guida'); -- help
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (287, 100, 277, 282, 10, N'Calcolatrice'); -- calcolatrice
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (288, 100, 277, 283, 11, N'Teleassistenza'); -- teleassistenza
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (289, 100, 277, 284, 12, N'Gestioni finanziarie'); -- finanza
INSERT INTO [tabmenu] ([Id], [IdModulo], [IdParent], [IdProgramma], [Ordine], [Descrizione]) VALUES (290, 100, 277, 285, 13, N'Esci'); -- chiuditutto
SET IDENTITY_INSERT [tabmenu] OFF;
GO
INSERT INTO [menuprofili] ([IdProfilo], [IdMenu], [Status]) SELECT 1, [Id], 1 FROM [tabmenu];
GO
