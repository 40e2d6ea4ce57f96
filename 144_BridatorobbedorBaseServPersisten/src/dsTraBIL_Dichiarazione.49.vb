Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Collections

Partial Public Class dsTraBIL_Dichiarazione
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
  
  <System.Diagnostics.DebuggerStepThrough()>  _
  Partial Public Class _BIL_006DataTable
    Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
    Implements System.Collections.IEnumerable
    
    ''' <summary>
    ''' Typed table holding one private DataColumn field per column. The class carries
    ''' DebuggerStepThrough, so the debugger steps over bridator members instead of stopping in them.
    ''' Each field starts as Nothing, so reading one before it is assigned gives a null reference.
    ''' Being Private, these fields are reachable only from inside this class, including bridator other
    ''' partial declarations.
    ''' </summary>
    Private dcFLAG As DataColumn
    
    Private dcDataVar As DataColumn
    
    Private dcOraVar As DataColumn
    
    Private dcFlagEdit As DataColumn
    
    Private dcChiavePadre As DataColumn
    
    Private dcChiaveCustom As DataColumn
    
    ''' <summary>
    ''' dcAIXEse has a companion column, dcAIXEse_Flag, declared further down. dcAIXCop is the base
    ''' of bridator own six-column group, which is also declared further down.
    ''' </summary>
    Private dcAIXEse As DataColumn
    
    Private dcAIXCop As DataColumn
    
    Private dcAIXRipDa As DataColumn
    
    Private dcRipDifArroPN As DataColumn
    
    Private dcTotPass As DataColumn
    
    Private dcB2aRipDa As DataColumn
    
    Private dcB2a As DataColumn
    
    Private dcB2b As DataColumn
    
    ''' <summary>
    ''' dcEntroDAbb and dcOltreDAbb have companion _Flag columns declared further down. dcOltre5DAbb
    ''' has no such companion.
    ''' </summary>
    Private dcEntroDAbb As DataColumn
    
    Private dcOltreDAbb As DataColumn
    
    Private dcOltre5DAbb As DataColumn
    
    Private dcRisConso As DataColumn
    
    Private dcCapTerzi As DataColumn
    
    ''' <summary>
    ''' dcUtileTerzi has a companion flag column, spelled dcUtileTerzi_FlaG with a capital G. Any
    ''' lookup by name has to use that exact spelling.
    ''' </summary>
    Private dcUtileTerzi As DataColumn
    
    Private dcPatrTerzi As DataColumn
    
    Private dcTotPNCons As DataColumn
    
    Private dcRisConsEst As DataColumn
    
    Private dcConsRischiFut As DataColumn
    
    Private dcIntroPassivo As DataColumn
    
    Private dcIntroPN As DataColumn
    
    Private dcIntroVarPN As DataColumn
    
    ''' <summary>
    ''' From here to dcARicla, each item uses seven columns in this order: base, Q_, Attr,
    ''' AltreDest, Incre, Decre, Ricla. The items are AI to AV, AVI1 to AVI13, AVITot, AVII, AVIII,
    ''' AIX, AX and A. A new item needs all seven columns to keep the run uniform.
    ''' </summary>
    Private dcAI As DataColumn
    
    Private dcQ_AI As DataColumn
    
    Private dcAIAttr As DataColumn
    
    Private dcAIAltreDest As DataColumn
    
    Private dcAIIncre As DataColumn
    
    Private dcAIDecre As DataColumn
    
    Private dcAIRicla As DataColumn
    
    Private dcAII As DataColumn
    
    Private dcQ_AII As DataColumn
    
    Private dcAIIAttr As DataColumn
    
    Private dcAIIAltreDest As DataColumn
    
    Private dcAIIIncre As DataColumn
    
    Private dcAIIDecre As DataColumn
    
    Private dcAIIRicla As DataColumn
    
    Private dcAIII As DataColumn
    
    Private dcQ_AIII As DataColumn
    
    Private dcAIIIAttr As DataColumn
    
    Private dcAIIIAltreDest As DataColumn
    
    Private dcAIIIIncre As DataColumn
    
    Private dcAIIIDecre As DataColumn
    
    Private dcAIIIRicla As DataColumn
    
    Private dcAIV As DataColumn
    
    Private dcQ_AIV As DataColumn
    
    Private dcAIVAttr As DataColumn
    
    Private dcAIVAltreDest As DataColumn
    
    Private dcAIVIncre As DataColumn
    
    Private dcAIVDecre As DataColumn
    
    Private dcAIVRicla As DataColumn
    
    Private dcAV As DataColumn
    
    Private dcQ_AV As DataColumn
    
    Private dcAVAttr As DataColumn
    
    Private dcAVAltreDest As DataColumn
    
    Private dcAVIncre As DataColumn
    
    Private dcAVDecre As DataColumn
    
    Private dcAVRicla As DataColumn
    
    ''' <summary>
    ''' The numbered AVI items in this seven-column run stop at AVI13, followed by the AVITot group.
    ''' The availability block further down goes one further, to AVI14.
    ''' </summary>
    Private dcAVI1 As DataColumn
    
    Private dcQ_AVI1 As DataColumn
    
    Private dcAVI1Attr As DataColumn
    
    Private dcAVI1AltreDest As DataColumn
    
    Private dcAVI1Incre As DataColumn
    
    Private dcAVI1Decre As DataColumn
    
    Private dcAVI1Ricla As DataColumn
    
    Private dcAVI2 As DataColumn
    
    Private dcQ_AVI2 As DataColumn
    
    Private dcAVI2Attr As DataColumn
    
    Private dcAVI2AltreDest As DataColumn
    
    Private dcAVI2Incre As DataColumn
    
    Private dcAVI2Decre As DataColumn
    
    Private dcAVI2Ricla As DataColumn
    
    Private dcAVI3 As DataColumn
    
    Private dcQ_AVI3 As DataColumn
    
    Private dcAVI3Attr As DataColumn
    
    Private dcAVI3AltreDest As DataColumn
    
    Private dcAVI3Incre As DataColumn
    
    Private dcAVI3Decre As DataColumn
    
    Private dcAVI3Ricla As DataColumn
    
    Private dcAVI4 As DataColumn
    
    Private dcQ_AVI4 As DataColumn
    
    Private dcAVI4Attr As DataColumn
    
    Private dcAVI4AltreDest As DataColumn
    
    Private dcAVI4Incre As DataColumn
    
    Private dcAVI4Decre As DataColumn
    
    Private dcAVI4Ricla As DataColumn
    
    Private dcAVI5 As DataColumn
    
    Private dcQ_AVI5 As DataColumn
    
    Private dcAVI5Attr As DataColumn
    
    Private dcAVI5AltreDest As DataColumn
    
    Private dcAVI5Incre As DataColumn
    
    Private dcAVI5Decre As DataColumn
    
    Private dcAVI5Ricla As DataColumn
    
    Private dcAVI6 As DataColumn
    
    Private dcQ_AVI6 As DataColumn
    
    Private dcAVI6Attr As DataColumn
    
    Private dcAVI6AltreDest As DataColumn
    
    Private dcAVI6Incre As DataColumn
    
    Private dcAVI6Decre As DataColumn
    
    Private dcAVI6Ricla As DataColumn
    
    Private dcAVI7 As DataColumn
    
    Private dcQ_AVI7 As DataColumn
    
    Private dcAVI7Attr As DataColumn
    
    Private dcAVI7AltreDest As DataColumn
    
    Private dcAVI7Incre As DataColumn
    
    Private dcAVI7Decre As DataColumn
    
    Private dcAVI7Ricla As DataColumn
    
    Private dcAVI8 As DataColumn
    
    Private dcQ_AVI8 As DataColumn
    
    Private dcAVI8Attr As DataColumn
    
    Private dcAVI8AltreDest As DataColumn
    
    Private dcAVI8Incre As DataColumn
    
    Private dcAVI8Decre As DataColumn
    
    Private dcAVI8Ricla As DataColumn
    
    Private dcAVI9 As DataColumn
    
    Private dcQ_AVI9 As DataColumn
    
    Private dcAVI9Attr As DataColumn
    
    Private dcAVI9AltreDest As DataColumn
    
    Private dcAVI9Incre As DataColumn
    
    Private dcAVI9Decre As DataColumn
    
    Private dcAVI9Ricla As DataColumn
    
    Private dcAVI10 As DataColumn
    
    Private dcQ_AVI10 As DataColumn
    
    Private dcAVI10Attr As DataColumn
    
    Private dcAVI10AltreDest As DataColumn
    
    Private dcAVI10Incre As DataColumn
    
    Private dcAVI10Decre As DataColumn
    
    Private dcAVI10Ricla As DataColumn
    
    Private dcAVI11 As DataColumn
    
    Private dcQ_AVI11 As DataColumn
    
    Private dcAVI11Attr As DataColumn
    
    Private dcAVI11AltreDest As DataColumn
    
    Private dcAVI11Incre As DataColumn
    
    Private dcAVI11Decre As DataColumn
    
    Private dcAVI11Ricla As DataColumn
    
    Private dcAVI12 As DataColumn
    
    Private dcQ_AVI12 As DataColumn
    
    Private dcAVI12Attr As DataColumn
    
    Private dcAVI12AltreDest As DataColumn
    
    Private dcAVI12Incre As DataColumn
    
    Private dcAVI12Decre As DataColumn
    
    Private dcAVI12Ricla As DataColumn
    
    Private dcAVI13 As DataColumn
    
    Private dcQ_AVI13 As DataColumn
    
    Private dcAVI13Attr As DataColumn
    
    Private dcAVI13AltreDest As DataColumn
    
    Private dcAVI13Incre As DataColumn
    
    Private dcAVI13Decre As DataColumn
    
    Private dcAVI13Ricla As DataColumn
    
    Private dcAVITot As DataColumn
    
    Private dcQ_AVITot As DataColumn
    
    Private dcAVITotAttr As DataColumn
    
    Private dcAVITotAltreDest As DataColumn
    
    Private dcAVITotIncre As DataColumn
    
    Private dcAVITotDecre As DataColumn
    
    Private dcAVITotRicla As DataColumn
    
    ''' <summary>
    ''' dcDiffArro and dcAVI13Altro do not belong to any seven-column group. They sit between the
    ''' AVITot group and the AVII group.
    ''' </summary>
    Private dcDiffArro As DataColumn
    
    Private dcAVI13Altro As DataColumn
    
    Private dcAVII As DataColumn
    
    Private dcQ_AVII As DataColumn
    
    Private dcAVIIAttr As DataColumn
    
    Private dcAVIIAltreDest As DataColumn
    
    Private dcAVIIIncre As DataColumn
    
    Private dcAVIIDecre As DataColumn
    
    Private dcAVIIRicla As DataColumn
    
    Private dcAVIII As DataColumn
    
    Private dcQ_AVIII As DataColumn
    
    Private dcAVIIIAttr As DataColumn
    
    Private dcAVIIIAltreDest As DataColumn
    
    Private dcAVIIIIncre As DataColumn
    
    Private dcAVIIIDecre As DataColumn
    
    Private dcAVIIIRicla As DataColumn
    
    ''' <summary>
    ''' dcFILLER01 sits between the AVIII group and the AIX group. The AIX group starts at dcQ_AIX
    ''' and has no dcAIX field among these declarations.
    ''' </summary>
    Private dcFILLER01 As DataColumn
    
    Private dcQ_AIX As DataColumn
    
    Private dcAIXAttr As DataColumn
    
    Private dcAIXAltreDest As DataColumn
    
    Private dcAIXIncre As DataColumn
    
    Private dcAIXDecre As DataColumn
    
    Private dcAIXRicla As DataColumn
    
    Private dcAX As DataColumn
    
    Private dcQ_AX As DataColumn
    
    Private dcAXAttr As DataColumn
    
    Private dcAXAltreDest As DataColumn
    
    Private dcAXIncre As DataColumn
    
    Private dcAXDecre As DataColumn
    
    Private dcAXRicla As DataColumn
    
    ''' <summary>
    ''' The A group closes the seven-column run and follows the same suffix order as the numbered
    ''' items.
    ''' </summary>
    Private dcA As DataColumn
    
    Private dcQ_A As DataColumn
    
    Private dcAAttr As DataColumn
    
    Private dcAAltreDest As DataColumn
    
    Private dcAIncre As DataColumn
    
    Private dcADecre As DataColumn
    
    Private dcARicla As DataColumn
    
    ''' <summary>
    ''' Each TotDett column is paired with a Q_TotDett column. Only AIII and AV have an IncludiDett
    ''' column, which is declared just before their totals. E follows the same three-column pattern
    ''' further down. OrigUti has the pair but no IncludiDett column.
    ''' </summary>
    Private dcTotDettAltreRis As DataColumn
    
    Private dcQ_TotDettAltreRis As DataColumn
    
    Private dcIncludiDettAIII As DataColumn
    
    Private dcTotDettAIII As DataColumn
    
    Private dcQ_TotDettAIII As DataColumn
    
    Private dcIncludiDettAV As DataColumn
    
    Private dcTotDettAV As DataColumn
    
    Private dcQ_TotDettAV As DataColumn
    
    Private dcDettPN_Memo As DataColumn
    
    Private dcCommentoA As DataColumn
    
    Private dcIntroADisp As DataColumn
    
    Private dcRicStorico As DataColumn
    
    ''' <summary>
    ''' From here to dcRiepAltreIIIAX, each item uses eleven columns: Origine, Possib, Quota, then
    ''' RiepCopPerd and RiepAltre, each plain and with the I, II and III suffixes. The items are AI
    ''' to AV, AVI1 to AVI14, AVII, AVIII and AX. AIX, AVITot and A have no group in this block.
    ''' </summary>
    Private dcOrigineAI As DataColumn
    
    Private dcPossibAI As DataColumn
    
    Private dcQuotaAI As DataColumn
    
    Private dcRiepCopPerdAI As DataColumn
    
    Private dcRiepCopPerdIAI As DataColumn
    
    Private dcRiepCopPerdIIAI As DataColumn
    
    Private dcRiepCopPerdIIIAI As DataColumn
    
    Private dcRiepAltreAI As DataColumn
    
    Private dcRiepAltreIAI As DataColumn
    
    Private dcRiepAltreIIAI As DataColumn
    
    Private dcRiepAltreIIIAI As DataColumn
    
    Private dcOrigineAII As DataColumn
    
    Private dcPossibAII As DataColumn
    
    Private dcQuotaAII As DataColumn
    
    Private dcRiepCopPerdAII As DataColumn
    
    Private dcRiepCopPerdIAII As DataColumn
    
    Private dcRiepCopPerdIIAII As DataColumn
    
    Private dcRiepCopPerdIIIAII As DataColumn
    
    Private dcRiepAltreAII As DataColumn
    
    Private dcRiepAltreIAII As DataColumn
    
    Private dcRiepAltreIIAII As DataColumn
    
    Private dcRiepAltreIIIAII As DataColumn
    
    Private dcOrigineAIII As DataColumn
    
    Private dcPossibAIII As DataColumn
    
    Private dcQuotaAIII As DataColumn
    
    Private dcRiepCopPerdAIII As DataColumn
    
    Private dcRiepCopPerdIAIII As DataColumn
    
    Private dcRiepCopPerdIIAIII As DataColumn
    
    Private dcRiepCopPerdIIIAIII As DataColumn
    
    Private dcRiepAltreAIII As DataColumn
    
    Private dcRiepAltreIAIII As DataColumn
    
    Private dcRiepAltreIIAIII As DataColumn
    
    Private dcRiepAltreIIIAIII As DataColumn
    
    Private dcOrigineAIV As DataColumn
    
    Private dcPossibAIV As DataColumn
    
    Private dcQuotaAIV As DataColumn
    
    Private dcRiepCopPerdAIV As DataColumn
    
    Private dcRiepCopPerdIAIV As DataColumn
    
    Private dcRiepCopPerdIIAIV As DataColumn
    
    Private dcRiepCopPerdIIIAIV As DataColumn
    
    Private dcRiepAltreAIV As DataColumn
    
    Private dcRiepAltreIAIV As DataColumn
    
    Private dcRiepAltreIIAIV As DataColumn
    
    Private dcRiepAltreIIIAIV As DataColumn
    
    Private dcOrigineAV As DataColumn
    
    Private dcPossibAV As DataColumn
    
    Private dcQuotaAV As DataColumn
    
    Private dcRiepCopPerdAV As DataColumn
    
    Private dcRiepCopPerdIAV As DataColumn
    
    Private dcRiepCopPerdIIAV As DataColumn
    
    Private dcRiepCopPerdIIIAV As DataColumn
    
    Private dcRiepAltreAV As DataColumn
    
    Private dcRiepAltreIAV As DataColumn
    
    Private dcRiepAltreIIAV As DataColumn
    
    Private dcRiepAltreIIIAV As DataColumn
    
    Private dcOrigineAVI1 As DataColumn
    
    Private dcPossibAVI1 As DataColumn
    
    Private dcQuotaAVI1 As DataColumn
    
    Private dcRiepCopPerdAVI1 As DataColumn
    
    Private dcRiepCopPerdIAVI1 As DataColumn
    
    Private dcRiepCopPerdIIAVI1 As DataColumn
    
    Private dcRiepCopPerdIIIAVI1 As DataColumn
    
    Private dcRiepAltreAVI1 As DataColumn
    
    Private dcRiepAltreIAVI1 As DataColumn
    
    Private dcRiepAltreIIAVI1 As DataColumn
    
    Private dcRiepAltreIIIAVI1 As DataColumn
    
    Private dcOrigineAVI2 As DataColumn
    
    Private dcPossibAVI2 As DataColumn
    
    Private dcQuotaAVI2 As DataColumn
    
    Private dcRiepCopPerdAVI2 As DataColumn
    
    Private dcRiepCopPerdIAVI2 As DataColumn
    
    Private dcRiepCopPerdIIAVI2 As DataColumn
    
    Private dcRiepCopPerdIIIAVI2 As DataColumn
    
    Private dcRiepAltreAVI2 As DataColumn
    
    Private dcRiepAltreIAVI2 As DataColumn
    
    Private dcRiepAltreIIAVI2 As DataColumn
    
    Private dcRiepAltreIIIAVI2 As DataColumn
    
    Private dcOrigineAVI3 As DataColumn
    
    Private dcPossibAVI3 As DataColumn
    
    Private dcQuotaAVI3 As DataColumn
    
    Private dcRiepCopPerdAVI3 As DataColumn
    
    Private dcRiepCopPerdIAVI3 As DataColumn
    
    Private dcRiepCopPerdIIAVI3 As DataColumn
    
    Private dcRiepCopPerdIIIAVI3 As DataColumn
    
    Private dcRiepAltreAVI3 As DataColumn
    
    Private dcRiepAltreIAVI3 As DataColumn
    
    Private dcRiepAltreIIAVI3 As DataColumn
    
    Private dcRiepAltreIIIAVI3 As DataColumn
    
    Private dcOrigineAVI4 As DataColumn
    
    Private dcPossibAVI4 As DataColumn
    
    Private dcQuotaAVI4 As DataColumn
    
    Private dcRiepCopPerdAVI4 As DataColumn
    
    Private dcRiepCopPerdIAVI4 As DataColumn
    
    Private dcRiepCopPerdIIAVI4 As DataColumn
    
    Private dcRiepCopPerdIIIAVI4 As DataColumn
    
    Private dcRiepAltreAVI4 As DataColumn
    
    Private dcRiepAltreIAVI4 As DataColumn
    
    Private dcRiepAltreIIAVI4 As DataColumn
    
    Private dcRiepAltreIIIAVI4 As DataColumn
    
    Private dcOrigineAVI5 As DataColumn
    
    Private dcPossibAVI5 As DataColumn
    
    Private dcQuotaAVI5 As DataColumn
    
    Private dcRiepCopPerdAVI5 As DataColumn
    
    Private dcRiepCopPerdIAVI5 As DataColumn
    
    Private dcRiepCopPerdIIAVI5 As DataColumn
    
    Private dcRiepCopPerdIIIAVI5 As DataColumn
    
    Private dcRiepAltreAVI5 As DataColumn
    
    Private dcRiepAltreIAVI5 As DataColumn
    
    Private dcRiepAltreIIAVI5 As DataColumn
    
    Private dcRiepAltreIIIAVI5 As DataColumn
    
    Private dcOrigineAVI6 As DataColumn
    
    Private dcPossibAVI6 As DataColumn
    
    Private dcQuotaAVI6 As DataColumn
    
    Private dcRiepCopPerdAVI6 As DataColumn
    
    Private dcRiepCopPerdIAVI6 As DataColumn
    
    Private dcRiepCopPerdIIAVI6 As DataColumn
    
    Private dcRiepCopPerdIIIAVI6 As DataColumn
    
    Private dcRiepAltreAVI6 As DataColumn
    
    Private dcRiepAltreIAVI6 As DataColumn
    
    Private dcRiepAltreIIAVI6 As DataColumn
    
    Private dcRiepAltreIIIAVI6 As DataColumn
    
    Private dcOrigineAVI7 As DataColumn
    
    Private dcPossibAVI7 As DataColumn
    
    Private dcQuotaAVI7 As DataColumn
    
    Private dcRiepCopPerdAVI7 As DataColumn
    
    Private dcRiepCopPerdIAVI7 As DataColumn
    
    Private dcRiepCopPerdIIAVI7 As DataColumn
    
    Private dcRiepCopPerdIIIAVI7 As DataColumn
    
    Private dcRiepAltreAVI7 As DataColumn
    
    Private dcRiepAltreIAVI7 As DataColumn
    
    Private dcRiepAltreIIAVI7 As DataColumn
    
    Private dcRiepAltreIIIAVI7 As DataColumn
    
    Private dcOrigineAVI8 As DataColumn
    
    Private dcPossibAVI8 As DataColumn
    
    Private dcQuotaAVI8 As DataColumn
    
    Private dcRiepCopPerdAVI8 As DataColumn
    
    Private dcRiepCopPerdIAVI8 As DataColumn
    
    Private dcRiepCopPerdIIAVI8 As DataColumn
    
    Private dcRiepCopPerdIIIAVI8 As DataColumn
    
    Private dcRiepAltreAVI8 As DataColumn
    
    Private dcRiepAltreIAVI8 As DataColumn
    
    Private dcRiepAltreIIAVI8 As DataColumn
    
    Private dcRiepAltreIIIAVI8 As DataColumn
    
    Private dcOrigineAVI9 As DataColumn
    
    Private dcPossibAVI9 As DataColumn
    
    Private dcQuotaAVI9 As DataColumn
    
    Private dcRiepCopPerdAVI9 As DataColumn
    
    Private dcRiepCopPerdIAVI9 As DataColumn
    
    Private dcRiepCopPerdIIAVI9 As DataColumn
    
    Private dcRiepCopPerdIIIAVI9 As DataColumn
    
    Private dcRiepAltreAVI9 As DataColumn
    
    Private dcRiepAltreIAVI9 As DataColumn
    
    Private dcRiepAltreIIAVI9 As DataColumn
    
    Private dcRiepAltreIIIAVI9 As DataColumn
    
    Private dcOrigineAVI10 As DataColumn
    
    Private dcPossibAVI10 As DataColumn
    
    Private dcQuotaAVI10 As DataColumn
    
    Private dcRiepCopPerdAVI10 As DataColumn
    
    Private dcRiepCopPerdIAVI10 As DataColumn
    
    Private dcRiepCopPerdIIAVI10 As DataColumn
    
    Private dcRiepCopPerdIIIAVI10 As DataColumn
    
    Private dcRiepAltreAVI10 As DataColumn
    
    Private dcRiepAltreIAVI10 As DataColumn
    
    Private dcRiepAltreIIAVI10 As DataColumn
    
    Private dcRiepAltreIIIAVI10 As DataColumn
    
    Private dcOrigineAVI11 As DataColumn
    
    Private dcPossibAVI11 As DataColumn
    
    Private dcQuotaAVI11 As DataColumn
    
    Private dcRiepCopPerdAVI11 As DataColumn
    
    Private dcRiepCopPerdIAVI11 As DataColumn
    
    Private dcRiepCopPerdIIAVI11 As DataColumn
    
    Private dcRiepCopPerdIIIAVI11 As DataColumn
    
    Private dcRiepAltreAVI11 As DataColumn
    
    Private dcRiepAltreIAVI11 As DataColumn
    
    Private dcRiepAltreIIAVI11 As DataColumn
    
    Private dcRiepAltreIIIAVI11 As DataColumn
    
    Private dcOrigineAVI12 As DataColumn
    
    Private dcPossibAVI12 As DataColumn
    
    Private dcQuotaAVI12 As DataColumn
    
    Private dcRiepCopPerdAVI12 As DataColumn
    
    Private dcRiepCopPerdIAVI12 As DataColumn
    
    Private dcRiepCopPerdIIAVI12 As DataColumn
    
    Private dcRiepCopPerdIIIAVI12 As DataColumn
    
    Private dcRiepAltreAVI12 As DataColumn
    
    Private dcRiepAltreIAVI12 As DataColumn
    
    Private dcRiepAltreIIAVI12 As DataColumn
    
    Private dcRiepAltreIIIAVI12 As DataColumn
    
    Private dcOrigineAVI13 As DataColumn
    
    Private dcPossibAVI13 As DataColumn
    
    Private dcQuotaAVI13 As DataColumn
    
    Private dcRiepCopPerdAVI13 As DataColumn
    
    Private dcRiepCopPerdIAVI13 As DataColumn
    
    Private dcRiepCopPerdIIAVI13 As DataColumn
    
    Private dcRiepCopPerdIIIAVI13 As DataColumn
    
    Private dcRiepAltreAVI13 As DataColumn
    
    Private dcRiepAltreIAVI13 As DataColumn
    
    Private dcRiepAltreIIAVI13 As DataColumn
    
    Private dcRiepAltreIIIAVI13 As DataColumn
    
    ''' <summary>
    ''' AVI14 has no counterpart in the seven-column run above, which stops at AVI13.
    ''' </summary>
    Private dcOrigineAVI14 As DataColumn
    
    Private dcPossibAVI14 As DataColumn
    
    Private dcQuotaAVI14 As DataColumn
    
    Private dcRiepCopPerdAVI14 As DataColumn
    
    Private dcRiepCopPerdIAVI14 As DataColumn
    
    Private dcRiepCopPerdIIAVI14 As DataColumn
    
    Private dcRiepCopPerdIIIAVI14 As DataColumn
    
    Private dcRiepAltreAVI14 As DataColumn
    
    Private dcRiepAltreIAVI14 As DataColumn
    
    Private dcRiepAltreIIAVI14 As DataColumn
    
    Private dcRiepAltreIIIAVI14 As DataColumn
    
    Private dcOrigineAVII As DataColumn
    
    Private dcPossibAVII As DataColumn
    
    Private dcQuotaAVII As DataColumn
    
    Private dcRiepCopPerdAVII As DataColumn
    
    Private dcRiepCopPerdIAVII As DataColumn
    
    Private dcRiepCopPerdIIAVII As DataColumn
    
    Private dcRiepCopPerdIIIAVII As DataColumn
    
    Private dcRiepAltreAVII As DataColumn
    
    Private dcRiepAltreIAVII As DataColumn
    
    Private dcRiepAltreIIAVII As DataColumn
    
    Private dcRiepAltreIIIAVII As DataColumn
    
    ''' <summary>
    ''' dcImportoAVIII is the only Importo column in the availability block. It precedes the eleven
    ''' AVIII columns, so AVIII takes twelve columns here.
    ''' </summary>
    Private dcImportoAVIII As DataColumn
    
    Private dcOrigineAVIII As DataColumn
    
    Private dcPossibAVIII As DataColumn
    
    Private dcQuotaAVIII As DataColumn
    
    Private dcRiepCopPerdAVIII As DataColumn
    
    Private dcRiepCopPerdIAVIII As DataColumn
    
    Private dcRiepCopPerdIIAVIII As DataColumn
    
    Private dcRiepCopPerdIIIAVIII As DataColumn
    
    Private dcRiepAltreAVIII As DataColumn
    
    Private dcRiepAltreIAVIII As DataColumn
    
    Private dcRiepAltreIIAVIII As DataColumn
    
    Private dcRiepAltreIIIAVIII As DataColumn
    
    Private dcOrigineAX As DataColumn
    
    Private dcPossibAX As DataColumn
    
    Private dcQuotaAX As DataColumn
    
    Private dcRiepCopPerdAX As DataColumn
    
    Private dcRiepCopPerdIAX As DataColumn
    
    Private dcRiepCopPerdIIAX As DataColumn
    
    Private dcRiepCopPerdIIIAX As DataColumn
    
    Private dcRiepAltreAX As DataColumn
    
    Private dcRiepAltreIAX As DataColumn
    
    Private dcRiepAltreIIAX As DataColumn
    
    Private dcRiepAltreIIIAX As DataColumn
    
    ''' <summary>
    ''' The totals cover only the plain Quota, RiepCopPerd and RiepAltre columns. There are no total
    ''' columns for the I, II and III variants.
    ''' </summary>
    Private dcTotaleADisp As DataColumn
    
    Private dcQuotaTotale As DataColumn
    
    Private dcRiepCopPerdTotale As DataColumn
    
    Private dcRiepAltreTotale As DataColumn
    
    Private dcQuotaNoDist As DataColumn
    
    Private dcResQuotaDist As DataColumn
    
    Private dcCommentoADisp As DataColumn
    
    Private dcIntroFlussiFin As DataColumn
    
    Private dcIncrFairValue As DataColumn
    
    Private dcQ_CoperturaFlussi As DataColumn
    
    Private dcDecrFairValue As DataColumn
    
    Private dcRilascioCE As DataColumn
    
    Private dcRilascioAttPass As DataColumn
    
    Private dcEffettoFiscale As DataColumn
    
    Private dcCommFlussiFin As DataColumn
    
    Private dcCommentoPN As DataColumn
    
    ''' <summary>
    ''' From here through the B total, each item uses six columns in this order: base, Q_, Acca,
    ''' Uti, AltreVar, TotVar. The items are B1 to B4, then B. C, declared below, follows the same
    ''' six-column order.
    ''' </summary>
    Private dcIntroB As DataColumn
    
    Private dcB1 As DataColumn
    
    Private dcQ_B1 As DataColumn
    
    Private dcAccaB1 As DataColumn
    
    Private dcUtiB1 As DataColumn
    
    Private dcAltreVarB1 As DataColumn
    
    Private dcTotVarB1 As DataColumn
    
    Private dcB2 As DataColumn
    
    Private dcQ_B2 As DataColumn
    
    Private dcAccaB2 As DataColumn
    
    Private dcUtiB2 As DataColumn
    
    Private dcAltreVarB2 As DataColumn
    
    Private dcTotVarB2 As DataColumn
    
    Private dcB3 As DataColumn
    
    Private dcQ_B3 As DataColumn
    
    Private dcAccaB3 As DataColumn
    
    Private dcUtiB3 As DataColumn
    
    Private dcAltreVarB3 As DataColumn
    
    Private dcTotVarB3 As DataColumn
    
    Private dcB4 As DataColumn
    
    Private dcQ_B4 As DataColumn
    
    Private dcAccaB4 As DataColumn
    
    Private dcUtiB4 As DataColumn
    
    Private dcAltreVarB4 As DataColumn
    
    Private dcTotVarB4 As DataColumn
    
    Private dcB As DataColumn
    
    Private dcQ_B As DataColumn
    
    Private dcAccaB As DataColumn
    
    Private dcUtiB As DataColumn
    
    Private dcAltreVarB As DataColumn
    
    Private dcTotVarB As DataColumn
    
    Private dcCommentoB As DataColumn
    
    Private dcIntroC As DataColumn
    
    Private dcC As DataColumn
    
    Private dcQ_C As DataColumn
    
    Private dcAccaC As DataColumn
    
    Private dcUtiC As DataColumn
    
    Private dcAltreVarC As DataColumn
    
    Private dcTotVarC As DataColumn
    
    Private dcCommentoC As DataColumn
    
    ''' <summary>
    ''' From here to dcOltre5D, each debt item uses five columns in this order: base, Var, Entro,
    ''' Oltre, Oltre5. The items are D1 to D14, then D, with D11b placed between D11 and D12. The Q_
    ''' columns for these items are declared apart, further down.
    ''' </summary>
    Private dcIntroD As DataColumn
    
    Private dcIntroVarD As DataColumn
    
    Private dcD1 As DataColumn
    
    Private dcVarD1 As DataColumn
    
    Private dcEntroD1 As DataColumn
    
    Private dcOltreD1 As DataColumn
    
    Private dcOltre5D1 As DataColumn
    
    Private dcD2 As DataColumn
    
    Private dcVarD2 As DataColumn
    
    Private dcEntroD2 As DataColumn
    
    Private dcOltreD2 As DataColumn
    
    Private dcOltre5D2 As DataColumn
    
    Private dcD3 As DataColumn
    
    Private dcVarD3 As DataColumn
    
    Private dcEntroD3 As DataColumn
    
    Private dcOltreD3 As DataColumn
    
    Private dcOltre5D3 As DataColumn
    
    Private dcD4 As DataColumn
    
    Private dcVarD4 As DataColumn
    
    Private dcEntroD4 As DataColumn
    
    Private dcOltreD4 As DataColumn
    
    Private dcOltre5D4 As DataColumn
    
    Private dcD5 As DataColumn
    
    Private dcVarD5 As DataColumn
    
    Private dcEntroD5 As DataColumn
    
    Private dcOltreD5 As DataColumn
    
    Private dcOltre5D5 As DataColumn
    
    Private dcD6 As DataColumn
    
    Private dcVarD6 As DataColumn
    
    Private dcEntroD6 As DataColumn
    
    Private dcOltreD6 As DataColumn
    
    Private dcOltre5D6 As DataColumn
    
    Private dcD7 As DataColumn
    
    Private dcVarD7 As DataColumn
    
    ''' <summary>
    ''' D7 splits both Entro and Oltre into Leas and Altri columns, each declared before bridator
    ''' combined column. Oltre5D7 is not split.
    ''' </summary>
    Private dcEntroD7Leas As DataColumn
    
    Private dcEntroD7Altri As DataColumn
    
    Private dcEntroD7 As DataColumn
    
    Private dcOltreD7Leas As DataColumn
    
    Private dcOltreD7Altri As DataColumn
    
    Private dcOltreD7 As DataColumn
    
    Private dcOltre5D7 As DataColumn
    
    Private dcD8 As DataColumn
    
    Private dcVarD8 As DataColumn
    
    Private dcEntroD8 As DataColumn
    
    Private dcOltreD8 As DataColumn
    
    Private dcOltre5D8 As DataColumn
    
    Private dcD9 As DataColumn
    
    Private dcVarD9 As DataColumn
    
    Private dcEntroD9 As DataColumn
    
    Private dcOltreD9 As DataColumn
    
    Private dcOltre5D9 As DataColumn
    
    Private dcD10 As DataColumn
    
    Private dcVarD10 As DataColumn
    
    Private dcEntroD10 As DataColumn
    
    Private dcOltreD10 As DataColumn
    
    Private dcOltre5D10 As DataColumn
    
    Private dcD11 As DataColumn
    
    Private dcVarD11 As DataColumn
    
    Private dcEntroD11 As DataColumn
    
    Private dcOltreD11 As DataColumn
    
    Private dcOltre5D11 As DataColumn
    
    Private dcD11b As DataColumn
    
    Private dcVarD11b As DataColumn
    
    Private dcEntroD11b As DataColumn
    
    Private dcOltreD11b As DataColumn
    
    Private dcOltre5D11b As DataColumn
    
    Private dcD12 As DataColumn
    
    Private dcVarD12 As DataColumn
    
    Private dcEntroD12 As DataColumn
    
    Private dcOltreD12 As DataColumn
    
    Private dcOltre5D12 As DataColumn
    
    ''' <summary>
    ''' Only D12 carries the DaContab and DaImposte columns.
    ''' </summary>
    Private dcD12DaContab As DataColumn
    
    Private dcD12DaImposte As DataColumn
    
    Private dcD13 As DataColumn
    
    Private dcVarD13 As DataColumn
    
    Private dcEntroD13 As DataColumn
    
    Private dcOltreD13 As DataColumn
    
    Private dcOltre5D13 As DataColumn
    
    Private dcD14 As DataColumn
    
    Private dcVarD14 As DataColumn
    
    Private dcEntroD14 As DataColumn
    
    Private dcOltreD14 As DataColumn
    
    Private dcOltre5D14 As DataColumn
    
    ''' <summary>
    ''' dcEntroD, dcOltreD and dcD have companion _Flag columns declared further down. dcVarD and
    ''' dcOltre5D have none.
    ''' </summary>
    Private dcD As DataColumn
    
    Private dcVarD As DataColumn
    
    Private dcEntroD As DataColumn
    
    Private dcOltreD As DataColumn
    
    Private dcOltre5D As DataColumn
    
    Private dcCommentoVarD As DataColumn
    
    Private dcIntroDAreaGeo As DataColumn
    
    ''' <summary>
    ''' The Q_ column for the third item in this list is named dcQ_D3Geo. A separate dcQ_D3 is
    ''' declared later, in the FinaSoci section, so the two names must not be swapped.
    ''' </summary>
    Private dcQ_D1 As DataColumn
    
    Private dcQ_D2 As DataColumn
    
    Private dcQ_D3Geo As DataColumn
    
    Private dcQ_D4 As DataColumn
    
    Private dcQ_D5 As DataColumn
    
    Private dcQ_D6 As DataColumn
    
    Private dcQ_D7 As DataColumn
    
    Private dcQ_D8 As DataColumn
    
    Private dcQ_D9 As DataColumn
    
    Private dcQ_D10 As DataColumn
    
    Private dcQ_D11 As DataColumn
    
    Private dcQ_D11b As DataColumn
    
    Private dcQ_D12 As DataColumn
    
    Private dcQ_D13 As DataColumn
    
    Private dcQ_D14 As DataColumn
    
    Private dcCommentoDAreaGeo As DataColumn
    
    Private dcIntroDGaranzie As DataColumn
    
    ''' <summary>
    ''' From here to dcNoGaraDAbb, each item uses five columns: Ipoteche, Pegni, Privilegi, TotGara,
    ''' NoGara. The items are D1 to D14 with D11b, then D, then DAbb. DAbb appears only in this
    ''' guarantee block and in the three DAbb columns near the top.
    ''' </summary>
    Private dcIpotecheD1 As DataColumn
    
    Private dcPegniD1 As DataColumn
    
    Private dcPrivilegiD1 As DataColumn
    
    Private dcTotGaraD1 As DataColumn
    
    Private dcNoGaraD1 As DataColumn
    
    Private dcIpotecheD2 As DataColumn
    
    Private dcPegniD2 As DataColumn
    
    Private dcPrivilegiD2 As DataColumn
    
    Private dcTotGaraD2 As DataColumn
    
    Private dcNoGaraD2 As DataColumn
    
    Private dcIpotecheD3 As DataColumn
    
    Private dcPegniD3 As DataColumn
    
    Private dcPrivilegiD3 As DataColumn
    
    Private dcTotGaraD3 As DataColumn
    
    Private dcNoGaraD3 As DataColumn
    
    Private dcIpotecheD4 As DataColumn
    
    Private dcPegniD4 As DataColumn
    
    Private dcPrivilegiD4 As DataColumn
    
    Private dcTotGaraD4 As DataColumn
    
    Private dcNoGaraD4 As DataColumn
    
    Private dcIpotecheD5 As DataColumn
    
    Private dcPegniD5 As DataColumn
    
    Private dcPrivilegiD5 As DataColumn
    
    Private dcTotGaraD5 As DataColumn
    
    Private dcNoGaraD5 As DataColumn
    
    Private dcIpotecheD6 As DataColumn
    
    Private dcPegniD6 As DataColumn
    
    Private dcPrivilegiD6 As DataColumn
    
    Private dcTotGaraD6 As DataColumn
    
    Private dcNoGaraD6 As DataColumn
    
    Private dcIpotecheD7 As DataColumn
    
    Private dcPegniD7 As DataColumn
    
    Private dcPrivilegiD7 As DataColumn
    
    Private dcTotGaraD7 As DataColumn
    
    Private dcNoGaraD7 As DataColumn
    
    Private dcIpotecheD8 As DataColumn
    
    Private dcPegniD8 As DataColumn
    
    Private dcPrivilegiD8 As DataColumn
    
    Private dcTotGaraD8 As DataColumn
    
    Private dcNoGaraD8 As DataColumn
    
    Private dcIpotecheD9 As DataColumn
    
    Private dcPegniD9 As DataColumn
    
    Private dcPrivilegiD9 As DataColumn
    
    Private dcTotGaraD9 As DataColumn
    
    Private dcNoGaraD9 As DataColumn
    
    Private dcIpotecheD10 As DataColumn
    
    Private dcPegniD10 As DataColumn
    
    Private dcPrivilegiD10 As DataColumn
    
    Private dcTotGaraD10 As DataColumn
    
    Private dcNoGaraD10 As DataColumn
    
    Private dcIpotecheD11 As DataColumn
    
    Private dcPegniD11 As DataColumn
    
    Private dcPrivilegiD11 As DataColumn
    
    Private dcTotGaraD11 As DataColumn
    
    Private dcNoGaraD11 As DataColumn
    
    Private dcIpotecheD11b As DataColumn
    
    Private dcPegniD11b As DataColumn
    
    Private dcPrivilegiD11b As DataColumn
    
    Private dcTotGaraD11b As DataColumn
    
    Private dcNoGaraD11b As DataColumn
    
    Private dcIpotecheD12 As DataColumn
    
    Private dcPegniD12 As DataColumn
    
    Private dcPrivilegiD12 As DataColumn
    
    Private dcTotGaraD12 As DataColumn
    
    Private dcNoGaraD12 As DataColumn
    
    Private dcIpotecheD13 As DataColumn
    
    Private dcPegniD13 As DataColumn
    
    Private dcPrivilegiD13 As DataColumn
    
    Private dcTotGaraD13 As DataColumn
    
    Private dcNoGaraD13 As DataColumn
    
    Private dcIpotecheD14 As DataColumn
    
    Private dcPegniD14 As DataColumn
    
    Private dcPrivilegiD14 As DataColumn
    
    Private dcTotGaraD14 As DataColumn
    
    Private dcNoGaraD14 As DataColumn
    
    Private dcIpotecheD As DataColumn
    
    Private dcPegniD As DataColumn
    
    Private dcPrivilegiD As DataColumn
    
    Private dcTotGaraD As DataColumn
    
    Private dcNoGaraD As DataColumn
    
    Private dcIpotecheDAbb As DataColumn
    
    Private dcPegniDAbb As DataColumn
    
    Private dcPrivilegiDAbb As DataColumn
    
    Private dcTotGaraDAbb As DataColumn
    
    Private dcNoGaraDAbb As DataColumn
    
    Private dcCommentoDGaranzie As DataColumn
    
    Private dcIntroDRetro As DataColumn
    
    Private dcDRetroBanche As DataColumn
    
    Private dcDRetroAlFin As DataColumn
    
    Private dcDRetroVsFo As DataColumn
    
    Private dcDRetroVsContr As DataColumn
    
    Private dcDRetroVsColl As DataColumn
    
    Private dcDRetroVsAnti As DataColumn
    
    Private dcDRetroVsConControll As DataColumn
    
    Private dcDRetroAltri As DataColumn
    
    Private dcDRetroTotale As DataColumn
    
    Private dcCommentoDRetro As DataColumn
    
    Private dcIntroFinaSoci As DataColumn
    
    Private dcQ_D3 As DataColumn
    
    Private dcQuotaPostSca As DataColumn
    
    Private dcCommentoFinaSoci As DataColumn
    
    Private dcCommentoD As DataColumn
    
    Private dcIntroE As DataColumn
    
    Private dcRatei As DataColumn
    
    Private dcVarRatei As DataColumn
    
    Private dcAltriRisc As DataColumn
    
    Private dcVarAltriRisc As DataColumn
    
    Private dcE As DataColumn
    
    Private dcQ_E As DataColumn
    
    Private dcVarE As DataColumn
    
    Private dcIncludiDettE As DataColumn
    
    Private dcTotDettE As DataColumn
    
    Private dcQ_TotDettE As DataColumn
    
    Private dcCommentoE As DataColumn
    
    Private dcCommentoPassivo As DataColumn
    
    Private dcCommentoCO As DataColumn
    
    ''' <summary>
    ''' The consolidated equity figures come in pairs with 01 and 02 suffixes. dcPatrNettoTer02 is
    ''' the only one with no 01 counterpart.
    ''' </summary>
    Private dcCapSoc01 As DataColumn
    
    Private dcCapSoc02 As DataColumn
    
    Private dcRisLeg01 As DataColumn
    
    Private dcRisLeg02 As DataColumn
    
    Private dcAltreRis01 As DataColumn
    
    Private dcAltreRis02 As DataColumn
    
    Private dcUtPerd01 As DataColumn
    
    Private dcUtPerd02 As DataColumn
    
    Private dcRisNetto01 As DataColumn
    
    Private dcRisNetto02 As DataColumn
    
    Private dcPatrNettoTer02 As DataColumn
    
    Private dcTotale01 As DataColumn
    
    Private dcTotale02 As DataColumn
    
    Private dcElimPartCons01 As DataColumn
    
    Private dcElimPartCons02 As DataColumn
    
    Private dcElimDiffVal01 As DataColumn
    
    Private dcElimDiffVal02 As DataColumn
    
    Private dcElimDiv01 As DataColumn
    
    Private dcElimDiv02 As DataColumn
    
    Private dcElimCess01 As DataColumn
    
    Private dcElimCess02 As DataColumn
    
    Private dcAltreVar01 As DataColumn
    
    Private dcAltreVar02 As DataColumn
    
    Private dcArrEuro01 As DataColumn
    
    Private dcArrEuro02 As DataColumn
    
    Private dcPatrNetto01 As DataColumn
    
    Private dcPatrNetto02 As DataColumn
    
    Private dcBilConsolidato01 As DataColumn
    
    Private dcBilConsolidato02 As DataColumn
    
    ''' <summary>
    ''' C1 to C7 each use ten columns in the same order, from SaldoIni to SaldoChiu. A new C item
    ''' needs all ten columns.
    ''' </summary>
    Private dcSaldoIniC1 As DataColumn
    
    Private dcAumCapSocC1 As DataColumn
    
    Private dcVersamAziC1 As DataColumn
    
    Private dcPerdEsPreC1 As DataColumn
    
    Private dcPerdEsCorC1 As DataColumn
    
    Private dcDividendiC1 As DataColumn
    
    Private dcUtiPerdEsC1 As DataColumn
    
    Private dcDifferenzeC1 As DataColumn
    
    Private dcAltriMoviC1 As DataColumn
    
    Private dcSaldoChiuC1 As DataColumn
    
    Private dcSaldoIniC2 As DataColumn
    
    Private dcAumCapSocC2 As DataColumn
    
    Private dcVersamAziC2 As DataColumn
    
    Private dcPerdEsPreC2 As DataColumn
    
    Private dcPerdEsCorC2 As DataColumn
    
    Private dcDividendiC2 As DataColumn
    
    Private dcUtiPerdEsC2 As DataColumn
    
    Private dcDifferenzeC2 As DataColumn
    
    Private dcAltriMoviC2 As DataColumn
    
    Private dcSaldoChiuC2 As DataColumn
    
    Private dcSaldoIniC3 As DataColumn
    
    Private dcAumCapSocC3 As DataColumn
    
    Private dcVersamAziC3 As DataColumn
    
    Private dcPerdEsPreC3 As DataColumn
    
    Private dcPerdEsCorC3 As DataColumn
    
    Private dcDividendiC3 As DataColumn
    
    Private dcUtiPerdEsC3 As DataColumn
    
    Private dcDifferenzeC3 As DataColumn
    
    Private dcAltriMoviC3 As DataColumn
    
    Private dcSaldoChiuC3 As DataColumn
    
    Private dcSaldoIniC4 As DataColumn
    
    Private dcAumCapSocC4 As DataColumn
    
    Private dcVersamAziC4 As DataColumn
    
    Private dcPerdEsPreC4 As DataColumn
    
    Private dcPerdEsCorC4 As DataColumn
    
    Private dcDividendiC4 As DataColumn
    
    Private dcUtiPerdEsC4 As DataColumn
    
    Private dcDifferenzeC4 As DataColumn
    
    Private dcAltriMoviC4 As DataColumn
    
    Private dcSaldoChiuC4 As DataColumn
    
    Private dcSaldoIniC5 As DataColumn
    
    Private dcAumCapSocC5 As DataColumn
    
    Private dcVersamAziC5 As DataColumn
    
    Private dcPerdEsPreC5 As DataColumn
    
    Private dcPerdEsCorC5 As DataColumn
    
    Private dcDividendiC5 As DataColumn
    
    Private dcUtiPerdEsC5 As DataColumn
    
    Private dcDifferenzeC5 As DataColumn
    
    Private dcAltriMoviC5 As DataColumn
    
    Private dcSaldoChiuC5 As DataColumn
    
    Private dcSaldoIniC6 As DataColumn
    
    Private dcAumCapSocC6 As DataColumn
    
    Private dcVersamAziC6 As DataColumn
    
    Private dcPerdEsPreC6 As DataColumn
    
    Private dcPerdEsCorC6 As DataColumn
    
    Private dcDividendiC6 As DataColumn
    
    Private dcUtiPerdEsC6 As DataColumn
    
    Private dcDifferenzeC6 As DataColumn
    
    Private dcAltriMoviC6 As DataColumn
    
    Private dcSaldoChiuC6 As DataColumn
    
    Private dcSaldoIniC7 As DataColumn
    
    Private dcAumCapSocC7 As DataColumn
    
    Private dcVersamAziC7 As DataColumn
    
    Private dcPerdEsPreC7 As DataColumn
    
    Private dcPerdEsCorC7 As DataColumn
    
    Private dcDividendiC7 As DataColumn
    
    Private dcUtiPerdEsC7 As DataColumn
    
    Private dcDifferenzeC7 As DataColumn
    
    Private dcAltriMoviC7 As DataColumn
    
    Private dcSaldoChiuC7 As DataColumn
    
    ''' <summary>
    ''' IncludiPNCons is the only Includi column in this run. The four Escludi columns that follow
    ''' refer to the D area-by-geography, DRetro, Ratei and DOltre5 sections.
    ''' </summary>
    Private dcIncludiPNCons As DataColumn
    
    Private dcEscludiDGeo As DataColumn
    
    Private dcEscludiDRetro As DataColumn
    
    Private dcEscludiRatei As DataColumn
    
    Private dcEscludiDOltre5 As DataColumn
    
    ''' <summary>
    ''' The Blocca columns cover PN, PNAVII, B, C, DebAss, FinSoc and E. The EditCampi and
    ''' Provenienza sets further down cover only the first five of these, so FinSoc and E have a
    ''' lock column with no matching edit or source column. dcBlocca166 is declared separately, at
    ''' the end.
    ''' </summary>
    Private dcBloccaPN As DataColumn
    
    Private dcBloccaPNAVII As DataColumn
    
    Private dcBloccaB As DataColumn
    
    Private dcBloccaC As DataColumn
    
    Private dcBloccaDebAss As DataColumn
    
    Private dcBloccaFinSoc As DataColumn
    
    Private dcBloccaE As DataColumn
    
    ''' <summary>
    ''' This AIXCop group holds six columns in the same suffix order as the AIX group above. Bridator
    ''' base column, dcAIXCop, is declared near the top.
    ''' </summary>
    Private dcQ_AIXCop As DataColumn
    
    Private dcAIXCopAttr As DataColumn
    
    Private dcAIXCopAltreDest As DataColumn
    
    Private dcAIXCopIncre As DataColumn
    
    Private dcAIXCopDecre As DataColumn
    
    Private dcAIXCopRicla As DataColumn
    
    Private dcAVIII_Utili As DataColumn
    
    Private dcAVIII_Perdite As DataColumn
    
    ''' <summary>
    ''' Each _Flag column pairs with the value column of the same name without the suffix: EntroD,
    ''' OltreD, EntroDAbb, OltreDAbb, D, AIXEse and UtileTerzi.
    ''' </summary>
    Private dcEntroD_Flag As DataColumn
    
    Private dcOltreD_Flag As DataColumn
    
    Private dcEntroDAbb_Flag As DataColumn
    
    Private dcOltreDAbb_Flag As DataColumn
    
    Private dcD_Flag As DataColumn
    
    Private dcAIXEse_Flag As DataColumn
    
    Private dcUtileTerzi_FlaG As DataColumn
    
    Private dcTotDettOrigUti As DataColumn
    
    Private dcQ_TotDettOrigUti As DataColumn
    
    ''' <summary>
    ''' The three Sys_ columns share a prefix that sets them apart from the statement figures above.
    ''' </summary>
    Private dcSys_NumArc As DataColumn
    
    Private dcSys_Identity As DataColumn
    
    Private dcSys_NumDic As DataColumn
    
    Private dcFondiGius As DataColumn
    
    Private dcAltriFondiGius As DataColumn
    
    ''' <summary>
    ''' EditCampi and Provenienza are declared for the same five sections, in the same order: PN,
    ''' PNAVII, B, C, DebAss.
    ''' </summary>
    Private dcEditCampiPN As DataColumn
    
    Private dcEditCampiPNAVII As DataColumn
    
    Private dcEditCampiB As DataColumn
    
    Private dcEditCampiC As DataColumn
    
    Private dcEditCampiDebAss As DataColumn
    
    Private dcProvenienzaPN As DataColumn
    
    Private dcProvenienzaPNAVII As DataColumn
    
    Private dcProvenienzaB As DataColumn
    
    Private dcProvenienzaC As DataColumn
    
    Private dcProvenienzaDebAss As DataColumn
    
    ''' <summary>
    ''' None of these Q_ columns has a base column of the same name in this class.
    ''' </summary>
    Private dcQ_CapSoc As DataColumn
    
    Private dcQ_Riserve As DataColumn
    
    Private dcQ_RisCons As DataColumn
    
    Private dcQ_DiffConv As DataColumn
    
    Private dcQ_UtPerd As DataColumn
    
    Private dcQ_UtPerdEs As DataColumn
    
    Private dcBlocca166 As DataColumn
    
  End Class
  
End Class
