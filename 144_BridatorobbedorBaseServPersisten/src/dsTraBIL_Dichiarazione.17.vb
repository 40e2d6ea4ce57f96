Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

	<DebuggerStepThrough()>
	Partial Public Class _BIL_005DataTable
		Inherits DataTableBase
		Implements IEnumerable
		
		''' <summary>
		''' Each field holds a reference to one DataColumn of this table and stays Nothing until
		''' code in this class assigns it. Reaching a column member through a field that has not
		''' been assigned throws NullReferenceException. The fields are Private, so only this class
		''' can use them, including bridator other partial declarations.
		''' </summary>
		Private dcFLAG As DataColumn
		
		Private dcDataVar As DataColumn
		
		Private dcOraVar As DataColumn
		
		Private dcFlagEdit As DataColumn
		
		Private dcChiavePadre As DataColumn
		
		Private dcChiaveCustom As DataColumn
		
		Private dcCostoBI1 As DataColumn
		
		Private dcFAmmoBI1 As DataColumn
		
		Private dcFSvalBI1 As DataColumn
		
		Private dcCostoBI2 As DataColumn
		
		Private dcFAmmoBI2 As DataColumn
		
		Private dcFSvalBI2 As DataColumn
		
		Private dcCostoBI3 As DataColumn
		
		Private dcFAmmoBI3 As DataColumn
		
		Private dcFSvalBI3 As DataColumn
		
		Private dcCostoBI4 As DataColumn
		
		Private dcFAmmoBI4 As DataColumn
		
		Private dcFSvalBI4 As DataColumn
		
		Private dcCostoBI5 As DataColumn
		
		Private dcFAmmoBI5 As DataColumn
		
		Private dcFSvalBI5 As DataColumn
		
		Private dcCostoBI6 As DataColumn
		
		Private dcFSvalBI6 As DataColumn
		
		Private dcCostoBI7 As DataColumn
		
		Private dcFAmmoBI7 As DataColumn
		
		Private dcFSvalBI7 As DataColumn
		
		Private dcCostoBII1 As DataColumn
		
		Private dcFAmmoBII1 As DataColumn
		
		Private dcFSvalBII1 As DataColumn
		
		Private dcCostoBII2 As DataColumn
		
		Private dcFAmmoBII2 As DataColumn
		
		Private dcFSvalBII2 As DataColumn
		
		Private dcCostoBII3 As DataColumn
		
		Private dcFAmmoBII3 As DataColumn
		
		Private dcFSvalBII3 As DataColumn
		
		Private dcCostoBII4 As DataColumn
		
		Private dcFAmmoBII4 As DataColumn
		
		Private dcFSvalBII4 As DataColumn
		
		Private dcCostoBII5 As DataColumn
		
		Private dcFSvalBII5 As DataColumn
		
		Private dcBIIITot As DataColumn
		
		Private dcBTot As DataColumn
		
		Private dcCTot As DataColumn
		
		Private dcTotAttivo As DataColumn
		
		''' <summary>
		''' Field names and their order mean nothing to the table itself. The stored column name is
		''' the DataColumn's ColumnName, and column order follows the order in which columns are
		''' added to Columns. Renaming or reordering these fields changes neither.
		''' </summary>
		Private dcFILLER04 As DataColumn
		
		Private dcFILLER05 As DataColumn
		
		Private dcFILLER06 As DataColumn
		
		Private dcFILLER07 As DataColumn
		
		Private dcFILLER08 As DataColumn
		
		Private dcFILLER09 As DataColumn
		
		Private dcFILLER12 As DataColumn
		
		Private dcFILLER10 As DataColumn
		
		Private dcFILLER11 As DataColumn
		
		Private dcCIIEntroA As DataColumn
		
		Private dcCIIEntroImp As DataColumn
		
		Private dcCIIEntroAltri As DataColumn
		
		Private dcCIIOltreA As DataColumn
		
		Private dcCIIOltreImp As DataColumn
		
		Private dcCIIOltreAltri As DataColumn
		
		Private dcCII5terRipDa As DataColumn
		
		Private dcIntroNota As DataColumn
		
		Private dcCalcMutua As DataColumn
		
		Private dcTipoMutua As DataColumn
		
		Private dcRicaSoci_Consu As DataColumn
		
		Private dcRicaVend_Consu As DataColumn
		
		Private dcPrevale_Consu As DataColumn
		
		Private dcCostoSoci_Lavo As DataColumn
		
		Private dcOneriSoc_Lavo As DataColumn
		
		Private dcAltriCosti_Lavo As DataColumn
		
		Private dcPrevale_Lavo As DataColumn
		
		Private dcCostoMate_Confe As DataColumn
		
		Private dcCostoPri_Confe As DataColumn
		
		Private dcPrevale_Confe As DataColumn
		
		Private dcStampa_Agri As DataColumn
		
		Private dcQuaConf_Agri As DataColumn
		
		Private dcQuaTota_Agri As DataColumn
		
		Private dcPrevaleQua_Agri As DataColumn
		
		Private dcValConf_Agri As DataColumn
		
		Private dcValTota_Agri As DataColumn
		
		Private dcPrevaleVal_Agri As DataColumn
		
		Private dcCostoSoci_Servi As DataColumn
		
		Private dcCostoSer_Servi As DataColumn
		
		Private dcPrevale_Servi As DataColumn
		
		Private dcPrevale_Miste As DataColumn
		
		Private dcIntroNotaAtti As DataColumn
		
		Private dcIncludiMutua As DataColumn
		
		Private dcIntroA As DataColumn
		
		Private dcAII As DataColumn
		
		Private dcAParteDaRich As DataColumn
		
		Private dcAI As DataColumn
		
		Private dcAIIVar As DataColumn
		
		Private dcAParteDaRichVar As DataColumn
		
		Private dcAIVar As DataColumn
		
		Private dcCommentoA As DataColumn
		
		Private dcIntroImmo As DataColumn
		
		Private dcIntroMovImmo As DataColumn
		
		Private dcIntroImmoimm As DataColumn
		
		Private dcIntroBI As DataColumn
		
		Private dcBI1 As DataColumn
		
		Private dcQ_BI1 As DataColumn
		
		Private dcBI1Incre As DataColumn
		
		Private dcBI1Ricla As DataColumn
		
		Private dcBI1Decre As DataColumn
		
		Private dcBI1Rival As DataColumn
		
		Private dcBI1Ammo As DataColumn
		
		Private dcBI1AmmoConto As DataColumn
		
		Private dcBI1UtiFndAmmo As DataColumn
		
		Private dcBI1UtiFndSval As DataColumn
		
		Private dcBI1Sval As DataColumn
		
		Private dcBI1AltreVar As DataColumn
		
		Private dcBI1TotVar As DataColumn
		
		Private dcBI1Costo As DataColumn
		
		Private dcBI1RivalTot As DataColumn
		
		Private dcBI1RivalLegge As DataColumn
		
		Private dcBI1RivalEconomica As DataColumn
		
		Private dcBI1AmmoTot As DataColumn
		
		Private dcBI1SvalTot As DataColumn
		
		Private dcBI2 As DataColumn
		
		Private dcQ_BI2 As DataColumn
		
		Private dcBI2Incre As DataColumn
		
		Private dcBI2Ricla As DataColumn
		
		Private dcBI2Decre As DataColumn
		
		Private dcBI2Rival As DataColumn
		
		Private dcBI2Ammo As DataColumn
		
		Private dcBI2AmmoConto As DataColumn
		
		Private dcBI2UtiFndAmmo As DataColumn
		
		Private dcBI2UtiFndSval As DataColumn
		
		Private dcBI2Sval As DataColumn
		
		Private dcBI2AltreVar As DataColumn
		
		Private dcBI2TotVar As DataColumn
		
		Private dcBI2Costo As DataColumn
		
		Private dcBI2RivalTot As DataColumn
		
		Private dcBI2RivalLegge As DataColumn
		
		Private dcBI2RivalEconomica As DataColumn
		
		Private dcBI2AmmoTot As DataColumn
		
		Private dcBI2SvalTot As DataColumn
		
		Private dcBI3 As DataColumn
		
		Private dcQ_BI3 As DataColumn
		
		Private dcBI3Incre As DataColumn
		
		Private dcBI3Ricla As DataColumn
		
		Private dcBI3Decre As DataColumn
		
		Private dcBI3Rival As DataColumn
		
		Private dcBI3Ammo As DataColumn
		
		Private dcBI3AmmoConto As DataColumn
		
		Private dcBI3UtiFndAmmo As DataColumn
		
		Private dcBI3UtiFndSval As DataColumn
		
		Private dcBI3Sval As DataColumn
		
		Private dcBI3AltreVar As DataColumn
		
		Private dcBI3TotVar As DataColumn
		
		Private dcBI3Costo As DataColumn
		
		Private dcBI3RivalTot As DataColumn
		
		Private dcBI3RivalLegge As DataColumn
		
		Private dcBI3RivalEconomica As DataColumn
		
		Private dcBI3AmmoTot As DataColumn
		
		Private dcBI3SvalTot As DataColumn
		
		Private dcBI4 As DataColumn
		
		Private dcQ_BI4 As DataColumn
		
		Private dcBI4Incre As DataColumn
		
		Private dcBI4Ricla As DataColumn
		
		Private dcBI4Decre As DataColumn
		
		Private dcBI4Rival As DataColumn
		
		Private dcBI4Ammo As DataColumn
		
		Private dcBI4AmmoConto As DataColumn
		
		Private dcBI4UtiFndAmmo As DataColumn
		
		Private dcBI4UtiFndSval As DataColumn
		
		Private dcBI4Sval As DataColumn
		
		Private dcBI4AltreVar As DataColumn
		
		Private dcBI4TotVar As DataColumn
		
		Private dcBI4Costo As DataColumn
		
		Private dcBI4RivalTot As DataColumn
		
		Private dcBI4RivalLegge As DataColumn
		
		Private dcBI4RivalEconomica As DataColumn
		
		Private dcBI4AmmoTot As DataColumn
		
		Private dcBI4SvalTot As DataColumn
		
		Private dcBI5 As DataColumn
		
		Private dcQ_BI5 As DataColumn
		
		Private dcBI5Incre As DataColumn
		
		Private dcBI5Ricla As DataColumn
		
		Private dcBI5Decre As DataColumn
		
		Private dcBI5Rival As DataColumn
		
		Private dcBI5Ammo As DataColumn
		
		Private dcBI5AmmoConto As DataColumn
		
		Private dcBI5UtiFndAmmo As DataColumn
		
		Private dcBI5UtiFndSval As DataColumn
		
		Private dcBI5Sval As DataColumn
		
		Private dcBI5AltreVar As DataColumn
		
		Private dcBI5TotVar As DataColumn
		
		Private dcBI5Costo As DataColumn
		
		Private dcBI5RivalTot As DataColumn
		
		Private dcBI5RivalLegge As DataColumn
		
		Private dcBI5RivalEconomica As DataColumn
		
		Private dcBI5AmmoTot As DataColumn
		
		Private dcBI5SvalTot As DataColumn
		
		Private dcBI6 As DataColumn
		
		Private dcQ_BI6 As DataColumn
		
		Private dcBI6Incre As DataColumn
		
		Private dcBI6Ricla As DataColumn
		
		Private dcBI6Decre As DataColumn
		
		Private dcBI6Rival As DataColumn
		
		Private dcBI6Ammo As DataColumn
		
		Private dcBI6AmmoConto As DataColumn
		
		Private dcBI6UtiFndAmmo As DataColumn
		
		Private dcBI6UtiFndSval As DataColumn
		
		Private dcBI6Sval As DataColumn
		
		Private dcBI6AltreVar As DataColumn
		
		Private dcBI6TotVar As DataColumn
		
		Private dcBI6Costo As DataColumn
		
		Private dcBI6RivalTot As DataColumn
		
		Private dcBI6RivalLegge As DataColumn
		
		Private dcBI6RivalEconomica As DataColumn
		
		Private dcBI6AmmoTot As DataColumn
		
		Private dcBI6SvalTot As DataColumn
		
		Private dcBI7 As DataColumn
		
		Private dcQ_BI7 As DataColumn
		
		Private dcBI7Incre As DataColumn
		
		Private dcBI7Ricla As DataColumn
		
		Private dcBI7Decre As DataColumn
		
		Private dcBI7Rival As DataColumn
		
		Private dcBI7Ammo As DataColumn
		
		Private dcBI7AmmoConto As DataColumn
		
		Private dcBI7UtiFndAmmo As DataColumn
		
		Private dcBI7UtiFndSval As DataColumn
		
		Private dcBI7Sval As DataColumn
		
		Private dcBI7AltreVar As DataColumn
		
		Private dcBI7TotVar As DataColumn
		
		Private dcBI7Costo As DataColumn
		
		Private dcBI7RivalTot As DataColumn
		
		Private dcBI7RivalLegge As DataColumn
		
		Private dcBI7RivalEconomica As DataColumn
		
		Private dcBI7AmmoTot As DataColumn
		
		Private dcBI7SvalTot As DataColumn
		
		Private dcBI As DataColumn
		
		Private dcQ_BI As DataColumn
		
		Private dcBIIncre As DataColumn
		
		Private dcBIRicla As DataColumn
		
		Private dcBIDecre As DataColumn
		
		Private dcBIRival As DataColumn
		
		Private dcBIAmmo As DataColumn
		
		Private dcBISval As DataColumn
		
		Private dcBIAltreVar As DataColumn
		
		Private dcBITotVar As DataColumn
		
		Private dcBICosto As DataColumn
		
		Private dcBIRivalTot As DataColumn
		
		Private dcBIAmmoTot As DataColumn
		
		Private dcBISvalTot As DataColumn
		
		Private dcIncludiRival As DataColumn
		
		Private dcValIniBI1Dett As DataColumn
		
		Private dcCalcValIniBI1D As DataColumn
		
		Private dcIncreBI1Dett As DataColumn
		
		Private dcDecreBI1Dett As DataColumn
		
		Private dcAmmoBI1Dett As DataColumn
		
		Private dcArroBI1Dett As DataColumn
		
		Private dcValFinBI1Dett As DataColumn
		
		Private dcQ_ValFinBI1Dett As DataColumn
		
		Private dcIncludiBI1Dett As DataColumn
		
		Private dcValIniBI2Dett As DataColumn
		
		Private dcFlagValIniBI2D As DataColumn
		
		Private dcIncreBI2Dett As DataColumn
		
		Private dcDecreBI2Dett As DataColumn
		
		Private dcAmmoBI2Dett As DataColumn
		
		Private dcArroBI2Dett As DataColumn
		
		Private dcValFinBI2Dett As DataColumn
		
		Private dcQ_ValFinBI2Dett As DataColumn
		
		Private dcIncludiBI2Dett As DataColumn
		
		Private dcCommentoBI As DataColumn
		
		Private dcCommentoImmoImm As DataColumn
		
		Private dcIntroImmoMat As DataColumn
		
		Private dcIntroBII As DataColumn
		
		Private dcBII1 As DataColumn
		
		Private dcQ_BII1 As DataColumn
		
		Private dcBII1Incre As DataColumn
		
		Private dcBII1Ricla As DataColumn
		
		Private dcBII1Decre As DataColumn
		
		Private dcBII1Rival As DataColumn
		
		Private dcBII1Ammo As DataColumn
		
		Private dcBII1UtiFndAmmo As DataColumn
		
		Private dcBII1UtiFndSval As DataColumn
		
		Private dcBII1Sval As DataColumn
		
		Private dcBII1AltreVar As DataColumn
		
		Private dcBII1TotVar As DataColumn
		
		Private dcBII1Costo As DataColumn
		
		Private dcBII1RivalTot As DataColumn
		
		Private dcBII1RivalLegge As DataColumn
		
		Private dcBII1RivalEconomica As DataColumn
		
		Private dcBII1AmmoTot As DataColumn
		
		Private dcBII1SvalTot As DataColumn
		
		Private dcBII2 As DataColumn
		
		Private dcQ_BII2 As DataColumn
		
		Private dcBII2Incre As DataColumn
		
		Private dcBII2Ricla As DataColumn
		
		Private dcBII2Decre As DataColumn
		
		Private dcBII2Rival As DataColumn
		
		Private dcBII2Ammo As DataColumn
		
		Private dcBII2UtiFndAmmo As DataColumn
		
		Private dcBII2UtiFndSval As DataColumn
		
		Private dcBII2Sval As DataColumn
		
		Private dcBII2AltreVar As DataColumn
		
		Private dcBII2TotVar As DataColumn
		
		Private dcBII2Costo As DataColumn
		
		Private dcBII2RivalTot As DataColumn
		
		Private dcBII2RivalLegge As DataColumn
		
		Private dcBII2RivalEconomica As DataColumn
		
		Private dcBII2AmmoTot As DataColumn
		
		Private dcBII2SvalTot As DataColumn
		
		Private dcBII3 As DataColumn
		
		Private dcQ_BII3 As DataColumn
		
		Private dcBII3Incre As DataColumn
		
		Private dcBII3Ricla As DataColumn
		
		Private dcBII3Decre As DataColumn
		
		Private dcBII3Rival As DataColumn
		
		Private dcBII3Ammo As DataColumn
		
		Private dcBII3UtiFndAmmo As DataColumn
		
		Private dcBII3UtiFndSval As DataColumn
		
		Private dcBII3Sval As DataColumn
		
		Private dcBII3AltreVar As DataColumn
		
		Private dcBII3TotVar As DataColumn
		
		Private dcBII3Costo As DataColumn
		
		Private dcBII3RivalTot As DataColumn
		
		Private dcBII3RivalLegge As DataColumn
		
		Private dcBII3RivalEconomica As DataColumn
		
		Private dcBII3AmmoTot As DataColumn
		
		Private dcBII3SvalTot As DataColumn
		
		Private dcBII4 As DataColumn
		
		Private dcQ_BII4 As DataColumn
		
		Private dcBII4Incre As DataColumn
		
		Private dcBII4Ricla As DataColumn
		
		Private dcBII4Decre As DataColumn
		
		Private dcBII4Rival As DataColumn
		
		Private dcBII4Ammo As DataColumn
		
		Private dcBII4UtiFndAmmo As DataColumn
		
		Private dcBII4UtiFndSval As DataColumn
		
		Private dcBII4Sval As DataColumn
		
		Private dcBII4AltreVar As DataColumn
		
		Private dcBII4TotVar As DataColumn
		
		Private dcBII4Costo As DataColumn
		
		Private dcBII4RivalTot As DataColumn
		
		Private dcBII4RivalLegge As DataColumn
		
		Private dcBII4RivalEconomica As DataColumn
		
		Private dcBII4AmmoTot As DataColumn
		
		Private dcBII4SvalTot As DataColumn
		
		Private dcBII5 As DataColumn
		
		Private dcQ_BII5 As DataColumn
		
		Private dcBII5Incre As DataColumn
		
		Private dcBII5Ricla As DataColumn
		
		Private dcBII5Decre As DataColumn
		
		Private dcBII5Rival As DataColumn
		
		Private dcBII5Ammo As DataColumn
		
		Private dcBII5UtiFndAmmo As DataColumn
		
		Private dcBII5UtiFndSval As DataColumn
		
		Private dcBII5Sval As DataColumn
		
		Private dcBII5AltreVar As DataColumn
		
		Private dcBII5TotVar As DataColumn
		
		Private dcBII5Costo As DataColumn
		
		Private dcBII5RivalTot As DataColumn
		
		Private dcBII5RivalLegge As DataColumn
		
		Private dcBII5RivalEconomica As DataColumn
		
		Private dcBII5AmmoTot As DataColumn
		
		Private dcBII5SvalTot As DataColumn
		
		Private dcBII As DataColumn
		
		Private dcQ_BII As DataColumn
		
		Private dcBIIIncre As DataColumn
		
		Private dcBIIRicla As DataColumn
		
		Private dcBIIDecre As DataColumn
		
		Private dcBIIRival As DataColumn
		
		Private dcBIIAmmo As DataColumn
		
		Private dcBIISval As DataColumn
		
		Private dcBIIAltreVar As DataColumn
		
		Private dcBIITotVar As DataColumn
		
		Private dcBIICosto As DataColumn
		
		Private dcBIIRivalTot As DataColumn
		
		Private dcBIIAmmoTot As DataColumn
		
		Private dcBIISvalTot As DataColumn
		
		Private dcIncludiRivalBII As DataColumn
		
		Private dcCommentoBII As DataColumn
		
		Private dcCommentoImmoMat As DataColumn
		
		Private dcIntroLocazione As DataColumn
		
		Private dcFILLER13 As DataColumn
		
		Private dcFILLER14 As DataColumn
		
		Private dcFILLER15 As DataColumn
		
		Private dcFILLER16 As DataColumn
		
		Private dcFILLER17 As DataColumn
		
		Private dcA6BLAmmo As DataColumn
		
		Private dcFILLER19 As DataColumn
		
		Private dcFILLER20 As DataColumn
		
		Private dcFILLER21 As DataColumn
		
		Private dcFILLER22 As DataColumn
		
		Private dcFILLER23 As DataColumn
		
		Private dcFILLER24 As DataColumn
		
		Private dcFILLER25 As DataColumn
		
		Private dcFILLER26 As DataColumn
		
		Private dcFILLER27 As DataColumn
		
		Private dcFILLER28 As DataColumn
		
		Private dcFILLER29 As DataColumn
		
		Private dcFILLER30 As DataColumn
		
		Private dcFILLER31 As DataColumn
		
		Private dcFILLER32 As DataColumn
		
		Private dcFILLER33 As DataColumn
		
		Private dcFILLER34 As DataColumn
		
		Private dcFILLER35 As DataColumn
		
		Private dcFILLER36 As DataColumn
		
		Private dcFILLER37 As DataColumn
		
		Private dcFILLER38 As DataColumn
		
		Private dcFILLER39 As DataColumn
		
		Private dcFILLER40 As DataColumn
		
		Private dcFILLER41 As DataColumn
		
		Private dcFILLER42 As DataColumn
		
		Private dcFILLER43 As DataColumn
		
		Private dcFILLER44 As DataColumn
		
		Private dcFILLER45 As DataColumn
		
		Private dcFILLER46 As DataColumn
		
		Private dcFILLER47 As DataColumn
		
		Private dcFILLER48 As DataColumn
		
		Private dcFILLER49 As DataColumn
		
		Private dcFILLER50 As DataColumn
		
		Private dcFILLER51 As DataColumn
		
		Private dcFILLER80 As DataColumn
		
		Private dcCalcDetLoc As DataColumn
		
		Private dcFILLER52 As DataColumn
		
		Private dcFILLER53 As DataColumn
		
		Private dcFILLER54 As DataColumn
		
		Private dcFILLER55 As DataColumn
		
		Private dcFILLER56 As DataColumn
		
		Private dcFILLER57 As DataColumn
		
		Private dcFILLER58 As DataColumn
		
		Private dcFILLER59 As DataColumn
		
		Private dcFILLER60 As DataColumn
		
		Private dcFILLER61 As DataColumn
		
		Private dcFILLER62 As DataColumn
		
		Private dcFILLER63 As DataColumn
		
		Private dcFILLER64 As DataColumn
		
		Private dcFILLER65 As DataColumn
		
		Private dcFILLER66 As DataColumn
		
		Private dcFILLER67 As DataColumn
		
		Private dcFILLER68 As DataColumn
		
		Private dcFILLER69 As DataColumn
		
		Private dcFILLER70 As DataColumn
		
		Private dcFILLER71 As DataColumn
		
		Private dcFILLER72 As DataColumn
		
		Private dcFILLER73 As DataColumn
		
		Private dcFILLER74 As DataColumn
		
		Private dcFILLER75 As DataColumn
		
		Private dcValAttTot As DataColumn
		
		Private dcOneriTot As DataColumn
		
		Private dcAmmTot As DataColumn
		
		Private dcAmmoTot As DataColumn
		
		Private dcRettiTot As DataColumn
		
		Private dcFILLER78 As DataColumn
		
		Private dcIMMValChiusura As DataColumn
		
		Private dcFinValChiusura As DataColumn
		
		Private dcRateoPassivo As DataColumn
		
		Private dcRiscontoAttivo As DataColumn
		
		Private dcCommentoLocazione As DataColumn
		
		Private dcIntroImmFin As DataColumn
		
		Private dcIntroBIII As DataColumn
		
		Private dcBIII1a As DataColumn
		
		Private dcQ_BIII1a As DataColumn
		
		Private dcBIII1aIncre As DataColumn
		
		Private dcBIII1aDecre As DataColumn
		
		Private dcBIII1aSval As DataColumn
		
		Private dcBIII1aRival As DataColumn
		
		Private dcBIII1aRicla As DataColumn
		
		Private dcBIII1aAltreVar As DataColumn
		
		Private dcBIII1aTotVar As DataColumn
		
		Private dcBIII1aCosto As DataColumn
		
		Private dcBIII1aRivalTot As DataColumn
		
		Private dcBIII1aSvalTot As DataColumn
		
		Private dcBIII1b As DataColumn
		
		Private dcQ_BIII1b As DataColumn
		
		Private dcBIII1bIncre As DataColumn
		
		Private dcBIII1bDecre As DataColumn
		
		Private dcBIII1bSval As DataColumn
		
		Private dcBIII1bRival As DataColumn
		
		Private dcBIII1bRicla As DataColumn
		
		Private dcBIII1bAltreVar As DataColumn
		
		Private dcBIII1bTotVar As DataColumn
		
		Private dcBIII1bCosto As DataColumn
		
		Private dcBIII1bRivalTot As DataColumn
		
		Private dcBIII1bSvalTot As DataColumn
		
		Private dcBIII1c As DataColumn
		
		Private dcQ_BIII1c As DataColumn
		
		Private dcBIII1cIncre As DataColumn
		
		Private dcBIII1cDecre As DataColumn
		
		Private dcBIII1cSval As DataColumn
		
		Private dcBIII1cRival As DataColumn
		
		Private dcBIII1cRicla As DataColumn
		
		Private dcBIII1cAltreVar As DataColumn
		
		Private dcBIII1cTotVar As DataColumn
		
		Private dcBIII1cCosto As DataColumn
		
		Private dcBIII1cRivalTot As DataColumn
		
		Private dcBIII1cSvalTot As DataColumn
		
		Private dcBIII1d As DataColumn
		
		Private dcQ_BIII1d As DataColumn
		
		Private dcBIII1dIncre As DataColumn
		
		Private dcBIII1dDecre As DataColumn
		
		Private dcBIII1dSval As DataColumn
		
		Private dcBIII1dRival As DataColumn
		
		Private dcBIII1dRicla As DataColumn
		
		Private dcBIII1dAltreVar As DataColumn
		
		Private dcBIII1dTotVar As DataColumn
		
		Private dcBIII1dCosto As DataColumn
		
		Private dcBIII1dRivalTot As DataColumn
		
		Private dcBIII1dSvalTot As DataColumn
		
		Private dcBIII1dbis As DataColumn
		
		Private dcQ_BIII1dbis As DataColumn
		
		Private dcBIII1dbisIncre As DataColumn
		
		Private dcBIII1dbisDecre As DataColumn
		
		Private dcBIII1dbisSval As DataColumn
		
		Private dcBIII1dbisRival As DataColumn
		
		Private dcBIII1dbisRicla As DataColumn
		
		Private dcBIII1dbisAltreVar As DataColumn
		
		Private dcBIII1dbisTotVar As DataColumn
		
		Private dcBIII1dbisCosto As DataColumn
		
		Private dcBIII1dbisRivalTot As DataColumn
		
		Private dcBIII1dbisSvalTot As DataColumn
		
		Private dcBIII1 As DataColumn
		
		Private dcQ_BIII1 As DataColumn
		
		Private dcBIII1Incre As DataColumn
		
		Private dcBIII1Decre As DataColumn
		
		Private dcBIII1Sval As DataColumn
		
		Private dcBIII1Rival As DataColumn
		
		Private dcBIII1Ricla As DataColumn
		
		Private dcBIII1AltreVar As DataColumn
		
		Private dcBIII1TotVar As DataColumn
		
		Private dcBIII1Costo As DataColumn
		
		Private dcBIII1RivalTot As DataColumn
		
		Private dcBIII1SvalTot As DataColumn
		
		Private dcBIII3 As DataColumn
		
		Private dcQ_BIII3 As DataColumn
		
		Private dcBIII3Incre As DataColumn
		
		Private dcBIII3Decre As DataColumn
		
		Private dcBIII3Sval As DataColumn
		
		Private dcBIII3Rival As DataColumn
		
		Private dcBIII3Ricla As DataColumn
		
		Private dcBIII3AltreVar As DataColumn
		
		Private dcBIII3TotVar As DataColumn
		
		Private dcBIII3Costo As DataColumn
		
		Private dcBIII3RivalTot As DataColumn
		
		Private dcBIII3SvalTot As DataColumn
		
		Private dcBIII4 As DataColumn
		
		Private dcQ_BIII4 As DataColumn
		
		Private dcBIII4Incre As DataColumn
		
		Private dcBIII4Decre As DataColumn
		
		Private dcBIII4Sval As DataColumn
		
		Private dcBIII4Rival As DataColumn
		
		Private dcBIII4Ricla As DataColumn
		
		Private dcBIII4AltreVar As DataColumn
		
		Private dcBIII4TotVar As DataColumn
		
		Private dcBIII4Costo As DataColumn
		
		Private dcBIII4RivalTot As DataColumn
		
		Private dcBIII4SvalTot As DataColumn
		
		Private dcCommentoBIII As DataColumn
		
		Private dcBIIIIncre As DataColumn
		
		Private dcBIIIDecre As DataColumn
		
		Private dcBIIISval As DataColumn
		
		Private dcBIIIRival As DataColumn
		
		Private dcBIIIRicla As DataColumn
		
		Private dcBIIIAltreVar As DataColumn
		
		Private dcBIIITotVar As DataColumn
		
		Private dcBIIICosto As DataColumn
		
		Private dcBIIIRivalTot As DataColumn
		
		Private dcBIIISvalTot As DataColumn
		
		Private dcBTotIncre As DataColumn
		
		Private dcBTotDecre As DataColumn
		
		Private dcBTotAmmo As DataColumn
		
		Private dcBTotSval As DataColumn
		
		Private dcBTotRival As DataColumn
		
		Private dcBTotRicla As DataColumn
		
		Private dcBTotAltreVar As DataColumn
		
		Private dcBTotTotVar As DataColumn
		
		Private dcBTotCosto As DataColumn
		
		Private dcBTotRivalTot As DataColumn
		
		Private dcBTotSvalTot As DataColumn
		
		Private dcBTotAmmoTot As DataColumn
		
		Private dcCommentoMovImmo As DataColumn
		
		Private dcCommentoImmo As DataColumn
		
		Private dcIntroBIII2 As DataColumn
		
		Private dcBIII2a As DataColumn
		
		Private dcBIII2aVar As DataColumn
		
		Private dcBIII2aEntro As DataColumn
		
		Private dcBIII2aOltre As DataColumn
		
		Private dcBIII2aOltre5 As DataColumn
		
		Private dcBIII2b As DataColumn
		
		Private dcBIII2bVar As DataColumn
		
		Private dcBIII2bEntro As DataColumn
		
		Private dcBIII2bOltre As DataColumn
		
		Private dcBIII2bOltre5 As DataColumn
		
		Private dcBIII2c As DataColumn
		
		Private dcBIII2cVar As DataColumn
		
		Private dcBIII2cEntro As DataColumn
		
		Private dcBIII2cOltre As DataColumn
		
		Private dcBIII2cOltre5 As DataColumn
		
		Private dcBIII2d As DataColumn
		
		Private dcBIII2dVar As DataColumn
		
		Private dcBIII2dEntro As DataColumn
		
		Private dcBIII2dOltre As DataColumn
		
		Private dcBIII2dOltre5 As DataColumn
		
		Private dcBIII2dbis As DataColumn
		
		Private dcBIII2dbisVar As DataColumn
		
		Private dcBIII2dbisEntro As DataColumn
		
		Private dcBIII2dbisOltre As DataColumn
		
		Private dcBIII2dbisOltre5 As DataColumn
		
		Private dcBIII2 As DataColumn
		
		Private dcBIII2Var As DataColumn
		
		Private dcBIII2Entro As DataColumn
		
		Private dcBIII2Oltre As DataColumn
		
		Private dcBIII2Oltre5 As DataColumn
		
		Private dcValIniFndSvalBIII2 As DataColumn
		
		Private dcCalcValIniFSvalBIII2 As DataColumn
		
		Private dcIncludiFndSvalBIII2 As DataColumn
		
		Private dcIncreFndSvalBIII2 As DataColumn
		
		Private dcDecreFndSvalBIII2 As DataColumn
		
		Private dcValFinFndSvalBIII2 As DataColumn
		
		Private dcCommentoBIII2 As DataColumn
		
		Private dcIntroPartContr As DataColumn
		
		Private dcTotPartContr As DataColumn
		
		Private dcCommentoPartContr As DataColumn
		
		Private dcIntroPartColl As DataColumn
		
		Private dcTotPartColl As DataColumn
		
		Private dcCommentoPartColl As DataColumn
		
		Private dcIntroCreImmGeo As DataColumn
		
		Private dcCommentoCreImmGeo As DataColumn
		
		Private dcQ_BIII2a As DataColumn
		
		Private dcQ_BIII2b As DataColumn
		
		Private dcQ_BIII2c As DataColumn
		
		Private dcQ_BIII2d As DataColumn
		
		Private dcQ_BIII2dbis As DataColumn
		
		Private dcIntroCreRetro As DataColumn
		
		Private dcCreRetroContr As DataColumn
		
		Private dcCreRetroColl As DataColumn
		
		Private dcCreRetroCranti As DataColumn
		
		Private dcCreRetroControllo As DataColumn
		
		Private dcCreRetroAltri As DataColumn
		
		Private dcCreRetroTot As DataColumn
		
		Private dcCommentoCreRetro As DataColumn
		
		Private dcIntroValImmoFin As DataColumn
		
		Private dcPartContrValCont As DataColumn
		
		Private dcPartContrFair As DataColumn
		
		Private dcPartSottoValCont As DataColumn
		
		Private dcPartSottoFair As DataColumn
		
		Private dcPartAltreValCont As DataColumn
		
		Private dcPartAltreFair As DataColumn
		
		Private dcCreContrValCont As DataColumn
		
		Private dcCreContrFair As DataColumn
		
		Private dcCreCollValCont As DataColumn
		
		Private dcCreCollFair As DataColumn
		
		Private dcCreCantiValCont As DataColumn
		
		Private dcCreCantiFair As DataColumn
		
		Private dcCreAltriValCont As DataColumn
		
		Private dcCreAltriFair As DataColumn
		
		Private dcCreSottoValCont As DataColumn
		
		Private dcCreSottoFair As DataColumn
		
		Private dcAlTitoliValCont As DataColumn
		
		Private dcAlTitoliFair As DataColumn
		
		Private dcCommentoValImmoFin As DataColumn
		
		Private dcCommentoImmoFin As DataColumn
		
		Private dcIntroC As DataColumn
		
		Private dcIntroCI As DataColumn
		
		Private dcCI1 As DataColumn
		
		Private dcCI1Var As DataColumn
		
		Private dcCI2 As DataColumn
		
		Private dcCI2Var As DataColumn
		
		Private dcCI3 As DataColumn
		
		Private dcCI3Var As DataColumn
		
		Private dcCI4 As DataColumn
		
		Private dcCI4Var As DataColumn
		
		Private dcCI5 As DataColumn
		
		Private dcCI5Var As DataColumn
		
		Private dcCI As DataColumn
		
		Private dcCIVar As DataColumn
		
		Private dcCommentoCI As DataColumn
		
		Private dcIntroCII As DataColumn
		
		Private dcIntroCIIVar As DataColumn
		
		Private dcCII1 As DataColumn
		
		Private dcCII1Var As DataColumn
		
		Private dcCII1Entro As DataColumn
		
		Private dcCII1Oltre As DataColumn
		
		Private dcCII1Oltre5 As DataColumn
		
		Private dcCII2 As DataColumn
		
		Private dcCII2Var As DataColumn
		
		Private dcCII2Entro As DataColumn
		
		Private dcCII2Oltre As DataColumn
		
		Private dcCII2Oltre5 As DataColumn
		
		Private dcCII3 As DataColumn
		
		Private dcCII3Var As DataColumn
		
		Private dcCII3Entro As DataColumn
		
		Private dcCII3Oltre As DataColumn
		
		Private dcCII3Oltre5 As DataColumn
		
		Private dcCII4 As DataColumn
		
		Private dcCII4Var As DataColumn
		
		Private dcCII4Entro As DataColumn
		
		Private dcCII4Oltre As DataColumn
		
		Private dcCII4Oltre5 As DataColumn
		
		Private dcCII5 As DataColumn
		
		Private dcCII5Var As DataColumn
		
		Private dcCII5Entro As DataColumn
		
		Private dcCII5Oltre As DataColumn
		
		Private dcCII5Oltre5 As DataColumn
		
		Private dcCII5bis As DataColumn
		
		Private dcCII5bisVar As DataColumn
		
		Private dcCII5bisEntroCont As DataColumn
		
		Private dcCII5bisEntroImp As DataColumn
		
		Private dcCII5bisEntro As DataColumn
		
		Private dcCII5bisOltre As DataColumn
		
		Private dcCII5bisOltre5 As DataColumn
		
		Private dcCII5ter As DataColumn
		
		Private dcCII5terVar As DataColumn
		
		Private dcFILLER01 As DataColumn
		
		Private dcFILLER02 As DataColumn
		
		Private dcFILLER03 As DataColumn
		
		Private dcCII5quater As DataColumn
		
		Private dcCII5quaterVar As DataColumn
		
		Private dcCII5quaterEntro As DataColumn
		
		Private dcCII5quaterOltre As DataColumn
		
		Private dcCII5quaterOltre5 As DataColumn
		
		Private dcCII As DataColumn
		
		Private dcCIIVar As DataColumn
		
		Private dcCIIEntro As DataColumn
		
		Private dcCIIOltre As DataColumn
		
		Private dcCIIOltre5 As DataColumn
		
		Private dcValIniFndSvalCII As DataColumn
		
		Private dcCalcValIniFSvalCII As DataColumn
		
		Private dcIncludiFndSvalCII As DataColumn
		
		Private dcIncreFndSvalCII As DataColumn
		
		Private dcDecreFndSvalCII As DataColumn
		
		Private dcValFinFndSvalCII As DataColumn
		
		Private dcCommentoCIIVar As DataColumn
		
		Private dcIntroCIIGeo As DataColumn
		
		Private dcCommentoCIIGeo As DataColumn
		
		Private dcQ_CII1 As DataColumn
		
		Private dcQ_CII2 As DataColumn
		
		Private dcQ_CII3 As DataColumn
		
		Private dcQ_CII4 As DataColumn
		
		Private dcQ_CII5 As DataColumn
		
		Private dcQ_CII5bis As DataColumn
		
		Private dcQ_CII5ter As DataColumn
		
		Private dcQ_CII5quater As DataColumn
		
		Private dcIntroCIIRetro As DataColumn
		
		Private dcCII1Retro As DataColumn
		
		Private dcCII2Retro As DataColumn
		
		Private dcCII3Retro As DataColumn
		
		Private dcCII4Retro As DataColumn
		
		Private dcCII5Retro As DataColumn
		
		Private dcCII5quaterRetro As DataColumn
		
		Private dcCIIRetro As DataColumn
		
		Private dcCommentoCIIRetro As DataColumn
		
		Private dcCommentoCII As DataColumn
		
		Private dcIntroCIII As DataColumn
		
		Private dcCIII1 As DataColumn
		
		Private dcCIII1Var As DataColumn
		
		Private dcCIII2 As DataColumn
		
		Private dcCIII2Var As DataColumn
		
		Private dcCIII3 As DataColumn
		
		Private dcCIII3Var As DataColumn
		
		Private dcCIII3bis As DataColumn
		
		Private dcCIII3bisVar As DataColumn
		
		Private dcCIII4 As DataColumn
		
		Private dcCIII4Var As DataColumn
		
		Private dcCIII5 As DataColumn
		
		Private dcCIII5Var As DataColumn
		
		Private dcCIII6 As DataColumn
		
		Private dcCIII6Var As DataColumn
		
		Private dcCIII7 As DataColumn
		
		Private dcCIII7Var As DataColumn
		
		Private dcCIII As DataColumn
		
		Private dcCIIIVar As DataColumn
		
		Private dcCommentoCIII As DataColumn
		
		Private dcIntroPartContrAC As DataColumn
		
		Private dcTotPartContrAC As DataColumn
		
		Private dcCommentoPartContrAC As DataColumn
		
		Private dcIntroPartCollAC As DataColumn
		
		Private dcTotPartCollAC As DataColumn
		
		Private dcCommentoPartCollAC As DataColumn
		
		Private dcIntroCIV As DataColumn
		
		Private dcCIV1 As DataColumn
		
		Private dcCIV1Var As DataColumn
		
		Private dcCIV2 As DataColumn
		
		Private dcCIV2Var As DataColumn
		
		Private dcCIV3 As DataColumn
		
		Private dcCIV3Var As DataColumn
		
		Private dcCIV As DataColumn
		
		Private dcCIVVar As DataColumn
		
		Private dcCommentoCIV As DataColumn
		
		Private dcCommentoC As DataColumn
		
		Private dcIntroD As DataColumn
		
		Private dcD As DataColumn
		
		Private dcVarD As DataColumn
		
		Private dcRateiAttivi As DataColumn
		
		Private dcVarRateiAttivi As DataColumn
		
		Private dcRiscontiAttivi As DataColumn
		
		Private dcVarRiscontiAttivi As DataColumn
		
		Private dcQ_D As DataColumn
		
		Private dcIncludiDettD As DataColumn
		
		Private dcTotDettD As DataColumn
		
		Private dcQ_TotDettD As DataColumn
		
		Private dcCommentoD As DataColumn
		
		Private dcIntroOneri As DataColumn
		
		Private dcBI1Oneri As DataColumn
		
		Private dcBI2Oneri As DataColumn
		
		Private dcBI3Oneri As DataColumn
		
		Private dcBI4Oneri As DataColumn
		
		Private dcBI5Oneri As DataColumn
		
		Private dcBIAltre As DataColumn
		
		Private dcBII1Oneri As DataColumn
		
		Private dcBII2Oneri As DataColumn
		
		Private dcBII3Oneri As DataColumn
		
		Private dcBII4Oneri As DataColumn
		
		Private dcBII5Oneri As DataColumn
		
		Private dcProdottiOneri As DataColumn
		
		Private dcLavoriOneri As DataColumn
		
		Private dcProdFinitiOneri As DataColumn
		
		Private dcAccontiOneri As DataColumn
		
		Private dcTotaleOneri As DataColumn
		
		Private dcBIOneriAbb As DataColumn
		
		Private dcBIIOneriAbb As DataColumn
		
		Private dcRimOneriAbb As DataColumn
		
		Private dcCommentoOneri As DataColumn
		
		Private dcCommentoAttivo As DataColumn
		
		Private dcEscludiBIIIGeo As DataColumn
		
		Private dcEscludiBIIIRetro As DataColumn
		
		Private dcEscludiCIIGeo As DataColumn
		
		Private dcEscludiCIIRetro As DataColumn
		
		Private dcEscludiRatei As DataColumn
		
		Private dcEscludiBIIIOltre5 As DataColumn
		
		Private dcEscludiCIIOltre5 As DataColumn
		
		Private dcBloccaB As DataColumn
		
		Private dcBloccaBI As DataColumn
		
		Private dcBloccaBII As DataColumn
		
		Private dcBloccaBIII134 As DataColumn
		
		Private dcBloccaBIII2 As DataColumn
		
		Private dcBloccaCII As DataColumn
		
		Private dcBloccaD As DataColumn
		
		Private dcBloccaOneriFin As DataColumn
		
		Private dcImmobVendita As DataColumn
		
		Private dcImmobVenditaVar As DataColumn
		
		Private dcIntroImmobVendita As DataColumn
		
		Private dcCommImmobVendita As DataColumn
		
		Private dcDettCIII7_Memo As DataColumn
		
		Private dcBloccaLocFin As DataColumn
		
		Private dcBloccaValImm As DataColumn
		
		Private dcBloccaPartContr_I As DataColumn
		
		Private dcBloccaPartColl_I As DataColumn
		
		Private dcBloccaPartContr_C As DataColumn
		
		Private dcBloccaPartColl_C As DataColumn
		
		Private dcQ_BI_Abb As DataColumn
		
		Private dcQ_BII_Abb As DataColumn
		
		Private dcQ_BIII_Abb As DataColumn
		
		Private dcBITotAmmoConto As DataColumn
		
		Private dcBITotUtiFndAmmo As DataColumn
		
		Private dcBIITotUtiFndAmmo As DataColumn
		
		Private dcBITotUtiFndSval As DataColumn
		
		Private dcBIITotUtiFndSval As DataColumn
		
		Private dcB_Ammo_Abbr_Flag As DataColumn
		
		Private dcB_Sval_Abbr_Flag As DataColumn
		
		Private dcBI_Ammo_Ord_Flag As DataColumn
		
		Private dcBI_Sval_Ord_Flag As DataColumn
		
		Private dcBII_Ammo_Ord_Flag As DataColumn
		
		Private dcBII_Sval_Ord_Flag As DataColumn
		
		Private dcBI1AltreVarTot As DataColumn
		
		Private dcBI2AltreVarTot As DataColumn
		
		Private dcBI3AltreVarTot As DataColumn
		
		Private dcBI4AltreVarTot As DataColumn
		
		Private dcBI5AltreVarTot As DataColumn
		
		Private dcBI6AltreVarTot As DataColumn
		
		Private dcBI7AltreVarTot As DataColumn
		
		Private dcBIAltreVarTot As DataColumn
		
		Private dcBIAltreVarTot_Flag As DataColumn
		
		Private dcBII1AltreVarTot As DataColumn
		
		Private dcBII2AltreVarTot As DataColumn
		
		Private dcBII3AltreVarTot As DataColumn
		
		Private dcBII4AltreVarTot As DataColumn
		
		Private dcBII5AltreVarTot As DataColumn
		
		Private dcBIIAltreVarTot As DataColumn
		
		Private dcBIIAltreVarTot_Flag As DataColumn
		
		Private dcBAltreVarTot_Flag As DataColumn
		
		Private dcCIIEntro_Flag As DataColumn
		
		Private dcCIIEntroA_Flag As DataColumn
		
		Private dcCIIOltre_Flag As DataColumn
		
		Private dcCIIOltreA_Flag As DataColumn
		
		Private dcPrincReda As DataColumn
		
		Private dcCasiEcc As DataColumn
		
		Private dcCambioPrincipi As DataColumn
		
		Private dcCorrezioneErrori As DataColumn
		
		Private dcProbCompara As DataColumn
		
		Private dcCriValApplicati As DataColumn
		
		Private dcAltreInfo As DataColumn
		
		Private dcIncludiOpLoc As DataColumn
		
		Private dcCII_Flag As DataColumn
		
		Private dcSys_NumArc As DataColumn
		
		Private dcSys_Identity As DataColumn
		
		Private dcSys_NumDic As DataColumn
		
		Private dcEditCampiB As DataColumn
		
		Private dcEditCampiBI As DataColumn
		
		Private dcEditCampiBII As DataColumn
		
		Private dcEditCampiBIII134 As DataColumn
		
		Private dcEditCampiOneriFin As DataColumn
		
		Private dcEditCampiBIII2 As DataColumn
		
		Private dcEditCampiCII As DataColumn
		
		Private dcProvenienzaB As DataColumn
		
		Private dcProvenienzaBI As DataColumn
		
		Private dcProvenienzaBII As DataColumn
		
		Private dcProvenienzaBIII134 As DataColumn
		
		Private dcProvenienzaOneriFin As DataColumn
		
		Private dcProvenienzaBIII2 As DataColumn
		
		Private dcProvenienzaCII As DataColumn
		
		Private dcBlocca136 As DataColumn
		
		Private dcBlocca146 As DataColumn
		
		Private dcBlocca138 As DataColumn
		
		Private dcBlocca142 As DataColumn
		
		Private dcBlocca140 As DataColumn
		
		Private dcBlocca141 As DataColumn
		
		Private dcBlocca147 As DataColumn
		
		Private dcBlocca139 As DataColumn
		
		Private dcBlocca144 As DataColumn
		
		Private dcBlocca137 As DataColumn
		
		Private dcBlocca135 As DataColumn
		
		Private dcBlocca126 As DataColumn
		
		Private dcBlocca127 As DataColumn
		
		Private dcBlocca130 As DataColumn
		
		Private dcBlocca131 As DataColumn
		
		''' <summary>
		''' All partial declarations of this class compile into one class. A field added here or in
		''' another partial declaration must use a name that no other member of the class already
		''' has.
		''' </summary>
		Private dcBloccaN86 As DataColumn
		
	End Class
	
End Class
