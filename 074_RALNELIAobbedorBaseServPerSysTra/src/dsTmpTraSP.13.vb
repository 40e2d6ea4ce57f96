Option Strict Off
Option Explicit On

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X805IPDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Binds each cached field to the column of the same name in this table's own Columns
        ''' collection. The lookup is by name, so it has to run after the columns have been added to
        ''' the table. If it runs before that, every field is left as Nothing.
        ''' </summary>
        Friend Sub InitVars()
            ' DataColumnCollection returns Nothing, without throwing, when no column has the
            ' requested name. A misspelled or renamed column therefore leaves bridator field as
            ' Nothing, and the fault only shows where that field is first read. Each string here
            ' has to stay in step with the column's name in the table schema.
            dcX805_DB7502024TCO = MyBase.Columns("X805_DB7502024TCO")
            dcX805_FLAG = MyBase.Columns("X805_FLAG")
            dcX805_Chiave = MyBase.Columns("X805_Chiave")
            dcX805_CodFis = MyBase.Columns("X805_CodFis")
            dcX805_SubIns = MyBase.Columns("X805_SubIns")
            dcX805_IniPer = MyBase.Columns("X805_IniPer")
            dcX805_FinPer = MyBase.Columns("X805_FinPer")
            dcX805_Simulazione = MyBase.Columns("X805_Simulazione")
            dcX805_TipoDich = MyBase.Columns("X805_TipoDich")
            dcX805_FlagNoRe = MyBase.Columns("X805_FlagNoRe")
            dcX805_Semplif = MyBase.Columns("X805_Semplif")
            dcX805_Ricart85Man = MyBase.Columns("X805_Ricart85Man")
            dcX805_VarRimFinIRAP = MyBase.Columns("X805_VarRimFinIRAP")
            dcX805_CostMatPrimeIRAP = MyBase.Columns("X805_CostMatPrimeIRAP")
            dcX805_SpeTrasCorrIRAP1 = MyBase.Columns("X805_SpeTrasCorrIRAP1")
            dcX805_SpeTrasCorrIRAP2 = MyBase.Columns("X805_SpeTrasCorrIRAP2")
            dcX805_SpeTrasCorrIRAP3 = MyBase.Columns("X805_SpeTrasCorrIRAP3")
            dcX805_CanLocBeniStruIRAP = MyBase.Columns("X805_CanLocBeniStruIRAP")
            dcX805_ContrErLegge2Cont = MyBase.Columns("X805_ContrErLegge2Cont")
            dcX805_ContrErLegge2Aum = MyBase.Columns("X805_ContrErLegge2Aum")
            dcX805_ContrErLegge2Dim = MyBase.Columns("X805_ContrErLegge2Dim")
            dcX805_CostiServizi2Cont = MyBase.Columns("X805_CostiServizi2Cont")
            dcX805_CostiServizi2Aum = MyBase.Columns("X805_CostiServizi2Aum")
            dcX805_CostiServizi3Dim = MyBase.Columns("X805_CostiServizi3Dim")
            dcX805_AmmoMatCon = MyBase.Columns("X805_AmmoMatCon")
            dcX805_AmmoMatAltreAum = MyBase.Columns("X805_AmmoMatAltreAum")
            dcX805_AmmoMatAltreDim = MyBase.Columns("X805_AmmoMatAltreDim")
            dcX805_AmmoImmCon = MyBase.Columns("X805_AmmoImmCon")
            dcX805_AmmoImmAltreAum = MyBase.Columns("X805_AmmoImmAltreAum")
            dcX805_AmmoImmAltreDim = MyBase.Columns("X805_AmmoImmAltreDim")
            dcX805_RicvprestIRAP = MyBase.Columns("X805_RicvprestIRAP")
            dcX805_VarRimLavIRAP = MyBase.Columns("X805_VarRimLavIRAP")
            dcX805_VarCorsoLavIRAP = MyBase.Columns("X805_VarCorsoLavIRAP")
            dcX805_IncrImmLavintIRAP = MyBase.Columns("X805_IncrImmLavintIRAP")
            dcX805_AltriRicProvIRAP = MyBase.Columns("X805_AltriRicProvIRAP")
            dcX805_IntAProvAssIRAP = MyBase.Columns("X805_IntAProvAssIRAP")
            dcX805_CostMatPrimeIndIRAP = MyBase.Columns("X805_CostMatPrimeIndIRAP")
            dcX805_CostiServiziIndIRAP = MyBase.Columns("X805_CostiServiziIndIRAP")
            dcX805_CosBeniTerziIndIRAP = MyBase.Columns("X805_CosBeniTerziIndIRAP")
            dcX805_AmmImmImmIndIRAP = MyBase.Columns("X805_AmmImmImmIndIRAP")
            dcX805_AmmImmMatIndIRAP = MyBase.Columns("X805_AmmImmMatIndIRAP")
            dcX805_VarMatPriIndIRAP = MyBase.Columns("X805_VarMatPriIndIRAP")
            dcX805_OneriDivGestIRAP = MyBase.Columns("X805_OneriDivGestIRAP")
            dcX805_IntPOnIRAP = MyBase.Columns("X805_IntPOnIRAP")
            dcX805_Costiart11c1lB = MyBase.Columns("X805_Costiart11c1lB")
            dcX805_QuotaIntLeas = MyBase.Columns("X805_QuotaIntLeas")
            dcX805_SvalPerdCrediti = MyBase.Columns("X805_SvalPerdCrediti")
            dcX805_ICI = MyBase.Columns("X805_ICI")
            dcX805_AmmIndMarAvv = MyBase.Columns("X805_AmmIndMarAvv")
            dcX805_InteressiPassInd = MyBase.Columns("X805_InteressiPassInd")
            dcX805_VarAumIASIFRSc1 = MyBase.Columns("X805_VarAumIASIFRSc1")
            dcX805_VarAumIASIFRS = MyBase.Columns("X805_VarAumIASIFRS")
            dcX805_Ded99AumDiv = MyBase.Columns("X805_Ded99AumDiv")
            dcX805_Imp1AltVarAum = MyBase.Columns("X805_Imp1AltVarAum")
            dcX805_Imp4AltVarAum = MyBase.Columns("X805_Imp4AltVarAum")
            dcX805_Imp5AltVarAum = MyBase.Columns("X805_Imp5AltVarAum")
            dcX805_Imp6AltVarAum = MyBase.Columns("X805_Imp6AltVarAum")
            dcX805_Imp11AltVarAum = MyBase.Columns("X805_Imp11AltVarAum")
            dcX805_SpeTrasCorrVarAum1 = MyBase.Columns("X805_SpeTrasCorrVarAum1")
            dcX805_SpeTrasCorrVarAum2 = MyBase.Columns("X805_SpeTrasCorrVarAum2")
            dcX805_SpeTrasCorrVarAum3 = MyBase.Columns("X805_SpeTrasCorrVarAum3")
            dcX805_AmmMarchiAvv = MyBase.Columns("X805_AmmMarchiAvv")
            dcX805_UtilFndRiscOnDed = MyBase.Columns("X805_UtilFndRiscOnDed")
            dcX805_VarDimIASIFRSc1 = MyBase.Columns("X805_VarDimIASIFRSc1")
            dcX805_VarDimIASIFRS = MyBase.Columns("X805_VarDimIASIFRS")
            ' Each assignment stands alone and reads nothing set by another. The order of the list
            ' carries no meaning, so a line can be moved or added anywhere without changing the
            ' result.
            dcX805_Filler05 = MyBase.Columns("X805_Filler05")
            dcX805_Imp2AltVarDim = MyBase.Columns("X805_Imp2AltVarDim")
            dcX805_Imp3AltVarDim = MyBase.Columns("X805_Imp3AltVarDim")
            dcX805_Imp4AltVarDim = MyBase.Columns("X805_Imp4AltVarDim")
            dcX805_Imp6AltVarDim = MyBase.Columns("X805_Imp6AltVarDim")
            dcX805_Imp7AltVarDim = MyBase.Columns("X805_Imp7AltVarDim")
            dcX805_Imp8AltVarDim = MyBase.Columns("X805_Imp8AltVarDim")
            dcX805_Imp9AltVarDim = MyBase.Columns("X805_Imp9AltVarDim")
            dcX805_Imp10AltVarDim = MyBase.Columns("X805_Imp10AltVarDim")
            dcX805_Imp11AltVarDim = MyBase.Columns("X805_Imp11AltVarDim")
            dcX805_VarDivSucc = MyBase.Columns("X805_VarDivSucc")
            dcX805_SpeTrasCorrVarDim1 = MyBase.Columns("X805_SpeTrasCorrVarDim1")
            dcX805_SpeTrasCorrVarDim2 = MyBase.Columns("X805_SpeTrasCorrVarDim2")
            dcX805_SpeTrasCorrVarDim3 = MyBase.Columns("X805_SpeTrasCorrVarDim3")
            dcX805_ReddimpDetforf = MyBase.Columns("X805_ReddimpDetforf")
            dcX805_RetCompAltSomme = MyBase.Columns("X805_RetCompAltSomme")
            dcX805_IntPassivi = MyBase.Columns("X805_IntPassivi")
            dcX805_CorrAgrM1 = MyBase.Columns("X805_CorrAgrM1")
            dcX805_AcqxProdM1 = MyBase.Columns("X805_AcqxProdM1")
            dcX805_CostiAttEsRettc1 = MyBase.Columns("X805_CostiAttEsRettc1")
            dcX805_ValProdS1C2 = MyBase.Columns("X805_ValProdS1C2")
            dcX805_ValProdS2C2 = MyBase.Columns("X805_ValProdS2C2")
            dcX805_ValProdS3C2 = MyBase.Columns("X805_ValProdS3C2")
            dcX805_ValProdS4C2 = MyBase.Columns("X805_ValProdS4C2")
            dcX805_ValProdS4MIIC2 = MyBase.Columns("X805_ValProdS4MIIC2")
            dcX805_ValProdS5C2 = MyBase.Columns("X805_ValProdS5C2")
            dcX805_RipAnnoPrec1 = MyBase.Columns("X805_RipAnnoPrec1")
            dcX805_CostiPrecBis = MyBase.Columns("X805_CostiPrecBis")
            dcX805_CostiLavAssPrec = MyBase.Columns("X805_CostiLavAssPrec")
            dcX805_RipAnnoPrec2 = MyBase.Columns("X805_RipAnnoPrec2")
            dcX805_OneriFinPrecBis = MyBase.Columns("X805_OneriFinPrecBis")
            dcX805_OneriFinPrec = MyBase.Columns("X805_OneriFinPrec")
            dcX805_IS1c2 = MyBase.Columns("X805_IS1c2")
            dcX805_IS11c1 = MyBase.Columns("X805_IS11c1")
            dcX805_RipIS11c2 = MyBase.Columns("X805_RipIS11c2")
            dcX805_IS11c2 = MyBase.Columns("X805_IS11c2")
            dcX805_IS17DaContab = MyBase.Columns("X805_IS17DaContab")
            dcX805_IS18DaContab = MyBase.Columns("X805_IS18DaContab")
            dcX805_IS33Opzione = MyBase.Columns("X805_IS33Opzione")
            dcX805_IrapPerIres = MyBase.Columns("X805_IrapPerIres")
            dcX805_ValProdEsclPat = MyBase.Columns("X805_ValProdEsclPat")
            dcX805_PlusvEsclPat = MyBase.Columns("X805_PlusvEsclPat")
            dcX805_PatentAgevPrec = MyBase.Columns("X805_PatentAgevPrec")
            dcX805_AltVarAumAdStudi = MyBase.Columns("X805_AltVarAumAdStudi")
            ' Filler columns are bound like every other column. Dropping one of these lines leaves
            ' that field Nothing while the column itself stays in the table.
            dcX805_Filler01 = MyBase.Columns("X805_Filler01")
            dcX805_Filler02 = MyBase.Columns("X805_Filler02")
            dcX805_Filler03 = MyBase.Columns("X805_Filler03")
            dcX805_ValProdEsclDoc = MyBase.Columns("X805_ValProdEsclDoc")
            dcX805_PlusvEsclDoc = MyBase.Columns("X805_PlusvEsclDoc")
            dcX805_Imp15AltVarDim = MyBase.Columns("X805_Imp15AltVarDim")
            dcX805_Imp16AltVarDim = MyBase.Columns("X805_Imp16AltVarDim")
            dcX805_Filler04 = MyBase.Columns("X805_Filler04")
            dcX805_DetasCOVID = MyBase.Columns("X805_DetasCOVID")
            dcX805_Imp14AltVarAum = MyBase.Columns("X805_Imp14AltVarAum")
            dcX805_Imp19AltVarDim = MyBase.Columns("X805_Imp19AltVarDim")
            dcX805_Filler06 = MyBase.Columns("X805_Filler06")
            ' This is the last column bound. Nothing after InitVars checks that every field was
            ' set, so any field whose name failed to match stays Nothing with no error raised
            ' here.
            dcX805_RettCompensi = MyBase.Columns("X805_RettCompensi")
        End Sub
        
    End Class
    
End Class
