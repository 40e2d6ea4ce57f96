Option Strict Off
Option Explicit On

Imports System
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _BIL_006DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each Column property returns the DataColumn object held in bridator dc field, not a row
        ''' value. Pass it to DataRow indexing or to column lookups so the access does not depend on
        ''' the column name string.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                ' There is no null check here. Whatever dcFLAG holds at the time of the call,
                ' including Nothing, goes straight to the caller.
                Return Me.dcFLAG
            End Get
        End Property
        
        ''' <summary>
        ''' ReadOnly stops callers from replacing the column object, but DataColumn is a reference
        ''' type. Changes made through the returned instance, such as bridator caption, default value or
        ''' expression, apply to the table as a whole, not to one caller.
        ''' </summary>
        Public ReadOnly Property DataVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcDataVar
            End Get
        End Property
        
        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property
        
        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        
        ''' <summary>
        ''' AIXEse, AIXCop and AIXRipDa use the AIX prefix but do not follow the seven-suffix
        ''' pattern of the Q_AIX group further down.
        ''' </summary>
        Public ReadOnly Property AIXEseColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIXEse
            End Get
        End Property
        
        Public ReadOnly Property AIXCopColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIXCop
            End Get
        End Property
        
        Public ReadOnly Property AIXRipDaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIXRipDa
            End Get
        End Property
        
        Public ReadOnly Property RipDifArroPNColumn() As System.Data.DataColumn
            Get
                Return Me.dcRipDifArroPN
            End Get
        End Property
        
        Public ReadOnly Property TotPassColumn() As System.Data.DataColumn
            Get
                Return Me.dcTotPass
            End Get
        End Property
        
        ''' <summary>
        ''' B2aRipDa is exposed apart from B2a and B2b, which follow after TotPass.
        ''' </summary>
        Public ReadOnly Property B2aRipDaColumn() As System.Data.DataColumn
            Get
                Return Me.dcB2aRipDa
            End Get
        End Property
        
        ''' <summary>
        ''' The order of these properties has no effect on column ordinals. Ordinals follow the
        ''' order in which the dc fields are added to the table's Columns collection.
        ''' </summary>
        Public ReadOnly Property B2aColumn() As System.Data.DataColumn
            Get
                Return Me.dcB2a
            End Get
        End Property
        
        Public ReadOnly Property B2bColumn() As System.Data.DataColumn
            Get
                Return Me.dcB2b
            End Get
        End Property
        
        Public ReadOnly Property EntroDAbbColumn() As System.Data.DataColumn
            Get
                Return Me.dcEntroDAbb
            End Get
        End Property
        
        Public ReadOnly Property OltreDAbbColumn() As System.Data.DataColumn
            Get
                Return Me.dcOltreDAbb
            End Get
        End Property
        
        Public ReadOnly Property Oltre5DAbbColumn() As System.Data.DataColumn
            Get
                Return Me.dcOltre5DAbb
            End Get
        End Property
        
        Public ReadOnly Property RisConsoColumn() As System.Data.DataColumn
            Get
                Return Me.dcRisConso
            End Get
        End Property
        
        Public ReadOnly Property CapTerziColumn() As System.Data.DataColumn
            Get
                Return Me.dcCapTerzi
            End Get
        End Property
        
        Public ReadOnly Property UtileTerziColumn() As System.Data.DataColumn
            Get
                Return Me.dcUtileTerzi
            End Get
        End Property
        
        Public ReadOnly Property PatrTerziColumn() As System.Data.DataColumn
            Get
                Return Me.dcPatrTerzi
            End Get
        End Property
        
        Public ReadOnly Property TotPNConsColumn() As System.Data.DataColumn
            Get
                Return Me.dcTotPNCons
            End Get
        End Property
        
        Public ReadOnly Property RisConsEstColumn() As System.Data.DataColumn
            Get
                Return Me.dcRisConsEst
            End Get
        End Property
        
        Public ReadOnly Property ConsRischiFutColumn() As System.Data.DataColumn
            Get
                Return Me.dcConsRischiFut
            End Get
        End Property
        
        Public ReadOnly Property IntroPassivoColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroPassivo
            End Get
        End Property
        
        Public ReadOnly Property IntroPNColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroPN
            End Get
        End Property
        
        Public ReadOnly Property IntroVarPNColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroVarPN
            End Get
        End Property
        
        ''' <summary>
        ''' From here each item has seven columns in a fixed suffix order: the bare item name, then
        ''' Q_, Attr, AltreDest, Incre, Decre and Ricla. Q_AI pairs with AI, AIAttr with AI, and so
        ''' on.
        ''' </summary>
        Public ReadOnly Property AIColumn() As System.Data.DataColumn
            Get
                Return Me.dcAI
            End Get
        End Property
        
        Public ReadOnly Property Q_AIColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AI
            End Get
        End Property
        
        Public ReadOnly Property AIAttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIAttr
            End Get
        End Property
        
        Public ReadOnly Property AIAltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIAltreDest
            End Get
        End Property
        
        Public ReadOnly Property AIIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIIncre
            End Get
        End Property
        
        Public ReadOnly Property AIDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIDecre
            End Get
        End Property
        
        Public ReadOnly Property AIRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIRicla
            End Get
        End Property
        
        Public ReadOnly Property AIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcAII
            End Get
        End Property
        
        Public ReadOnly Property Q_AIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AII
            End Get
        End Property
        
        Public ReadOnly Property AIIAttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIIAttr
            End Get
        End Property
        
        Public ReadOnly Property AIIAltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIIAltreDest
            End Get
        End Property
        
        ''' <summary>
        ''' AIIIncre belongs to AII and AIIIIncre to AIII. The suffix itself starts with I, so count
        ''' the leading Is of the item name before Incre when picking a column.
        ''' </summary>
        Public ReadOnly Property AIIIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIIIncre
            End Get
        End Property
        
        Public ReadOnly Property AIIDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIIDecre
            End Get
        End Property
        
        Public ReadOnly Property AIIRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIIRicla
            End Get
        End Property
        
        Public ReadOnly Property AIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIII
            End Get
        End Property
        
        Public ReadOnly Property Q_AIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AIII
            End Get
        End Property
        
        Public ReadOnly Property AIIIAttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIIIAttr
            End Get
        End Property
        
        Public ReadOnly Property AIIIAltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIIIAltreDest
            End Get
        End Property
        
        Public ReadOnly Property AIIIIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIIIIncre
            End Get
        End Property
        
        Public ReadOnly Property AIIIDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIIIDecre
            End Get
        End Property
        
        Public ReadOnly Property AIIIRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIIIRicla
            End Get
        End Property
        
        Public ReadOnly Property AIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIV
            End Get
        End Property
        
        Public ReadOnly Property Q_AIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AIV
            End Get
        End Property
        
        Public ReadOnly Property AIVAttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIVAttr
            End Get
        End Property
        
        Public ReadOnly Property AIVAltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIVAltreDest
            End Get
        End Property
        
        Public ReadOnly Property AIVIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIVIncre
            End Get
        End Property
        
        Public ReadOnly Property AIVDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIVDecre
            End Get
        End Property
        
        Public ReadOnly Property AIVRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIVRicla
            End Get
        End Property
        
        Public ReadOnly Property AVColumn() As System.Data.DataColumn
            Get
                Return Me.dcAV
            End Get
        End Property
        
        Public ReadOnly Property Q_AVColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AV
            End Get
        End Property
        
        Public ReadOnly Property AVAttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVAttr
            End Get
        End Property
        
        Public ReadOnly Property AVAltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVAltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVIncre
            End Get
        End Property
        
        Public ReadOnly Property AVDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVDecre
            End Get
        End Property
        
        Public ReadOnly Property AVRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVRicla
            End Get
        End Property
        
        ''' <summary>
        ''' AVI1 to AVI13 are numbered items, each with bridator own seven columns. They are distinct
        ''' from AV, even though AVI1 starts with the letters AV plus I.
        ''' </summary>
        Public ReadOnly Property AVI1Column() As System.Data.DataColumn
            Get
                Return Me.dcAVI1
            End Get
        End Property
        
        Public ReadOnly Property Q_AVI1Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVI1
            End Get
        End Property
        
        Public ReadOnly Property AVI1AttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI1Attr
            End Get
        End Property
        
        Public ReadOnly Property AVI1AltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI1AltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVI1IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI1Incre
            End Get
        End Property
        
        Public ReadOnly Property AVI1DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI1Decre
            End Get
        End Property
        
        Public ReadOnly Property AVI1RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI1Ricla
            End Get
        End Property
        
        Public ReadOnly Property AVI2Column() As System.Data.DataColumn
            Get
                Return Me.dcAVI2
            End Get
        End Property
        
        Public ReadOnly Property Q_AVI2Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVI2
            End Get
        End Property
        
        Public ReadOnly Property AVI2AttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI2Attr
            End Get
        End Property
        
        Public ReadOnly Property AVI2AltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI2AltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVI2IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI2Incre
            End Get
        End Property
        
        Public ReadOnly Property AVI2DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI2Decre
            End Get
        End Property
        
        Public ReadOnly Property AVI2RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI2Ricla
            End Get
        End Property
        
        Public ReadOnly Property AVI3Column() As System.Data.DataColumn
            Get
                Return Me.dcAVI3
            End Get
        End Property
        
        Public ReadOnly Property Q_AVI3Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVI3
            End Get
        End Property
        
        Public ReadOnly Property AVI3AttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI3Attr
            End Get
        End Property
        
        Public ReadOnly Property AVI3AltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI3AltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVI3IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI3Incre
            End Get
        End Property
        
        Public ReadOnly Property AVI3DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI3Decre
            End Get
        End Property
        
        Public ReadOnly Property AVI3RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI3Ricla
            End Get
        End Property
        
        Public ReadOnly Property AVI4Column() As System.Data.DataColumn
            Get
                Return Me.dcAVI4
            End Get
        End Property
        
        Public ReadOnly Property Q_AVI4Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVI4
            End Get
        End Property
        
        Public ReadOnly Property AVI4AttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI4Attr
            End Get
        End Property
        
        Public ReadOnly Property AVI4AltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI4AltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVI4IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI4Incre
            End Get
        End Property
        
        Public ReadOnly Property AVI4DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI4Decre
            End Get
        End Property
        
        Public ReadOnly Property AVI4RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI4Ricla
            End Get
        End Property
        
        Public ReadOnly Property AVI5Column() As System.Data.DataColumn
            Get
                Return Me.dcAVI5
            End Get
        End Property
        
        Public ReadOnly Property Q_AVI5Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVI5
            End Get
        End Property
        
        Public ReadOnly Property AVI5AttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI5Attr
            End Get
        End Property
        
        Public ReadOnly Property AVI5AltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI5AltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVI5IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI5Incre
            End Get
        End Property
        
        Public ReadOnly Property AVI5DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI5Decre
            End Get
        End Property
        
        Public ReadOnly Property AVI5RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI5Ricla
            End Get
        End Property
        
        Public ReadOnly Property AVI6Column() As System.Data.DataColumn
            Get
                Return Me.dcAVI6
            End Get
        End Property
        
        Public ReadOnly Property Q_AVI6Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVI6
            End Get
        End Property
        
        Public ReadOnly Property AVI6AttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI6Attr
            End Get
        End Property
        
        Public ReadOnly Property AVI6AltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI6AltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVI6IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI6Incre
            End Get
        End Property
        
        Public ReadOnly Property AVI6DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI6Decre
            End Get
        End Property
        
        Public ReadOnly Property AVI6RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI6Ricla
            End Get
        End Property
        
        Public ReadOnly Property AVI7Column() As System.Data.DataColumn
            Get
                Return Me.dcAVI7
            End Get
        End Property
        
        Public ReadOnly Property Q_AVI7Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVI7
            End Get
        End Property
        
        Public ReadOnly Property AVI7AttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI7Attr
            End Get
        End Property
        
        Public ReadOnly Property AVI7AltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI7AltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVI7IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI7Incre
            End Get
        End Property
        
        Public ReadOnly Property AVI7DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI7Decre
            End Get
        End Property
        
        Public ReadOnly Property AVI7RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI7Ricla
            End Get
        End Property
        
        Public ReadOnly Property AVI8Column() As System.Data.DataColumn
            Get
                Return Me.dcAVI8
            End Get
        End Property
        
        Public ReadOnly Property Q_AVI8Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVI8
            End Get
        End Property
        
        Public ReadOnly Property AVI8AttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI8Attr
            End Get
        End Property
        
        Public ReadOnly Property AVI8AltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI8AltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVI8IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI8Incre
            End Get
        End Property
        
        Public ReadOnly Property AVI8DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI8Decre
            End Get
        End Property
        
        Public ReadOnly Property AVI8RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI8Ricla
            End Get
        End Property
        
        Public ReadOnly Property AVI9Column() As System.Data.DataColumn
            Get
                Return Me.dcAVI9
            End Get
        End Property
        
        Public ReadOnly Property Q_AVI9Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVI9
            End Get
        End Property
        
        Public ReadOnly Property AVI9AttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI9Attr
            End Get
        End Property
        
        Public ReadOnly Property AVI9AltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI9AltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVI9IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI9Incre
            End Get
        End Property
        
        Public ReadOnly Property AVI9DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI9Decre
            End Get
        End Property
        
        Public ReadOnly Property AVI9RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI9Ricla
            End Get
        End Property
        
        Public ReadOnly Property AVI10Column() As System.Data.DataColumn
            Get
                Return Me.dcAVI10
            End Get
        End Property
        
        Public ReadOnly Property Q_AVI10Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVI10
            End Get
        End Property
        
        Public ReadOnly Property AVI10AttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI10Attr
            End Get
        End Property
        
        Public ReadOnly Property AVI10AltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI10AltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVI10IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI10Incre
            End Get
        End Property
        
        Public ReadOnly Property AVI10DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI10Decre
            End Get
        End Property
        
        Public ReadOnly Property AVI10RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI10Ricla
            End Get
        End Property
        
        Public ReadOnly Property AVI11Column() As System.Data.DataColumn
            Get
                Return Me.dcAVI11
            End Get
        End Property
        
        Public ReadOnly Property Q_AVI11Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVI11
            End Get
        End Property
        
        Public ReadOnly Property AVI11AttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI11Attr
            End Get
        End Property
        
        Public ReadOnly Property AVI11AltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI11AltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVI11IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI11Incre
            End Get
        End Property
        
        Public ReadOnly Property AVI11DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI11Decre
            End Get
        End Property
        
        Public ReadOnly Property AVI11RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI11Ricla
            End Get
        End Property
        
        Public ReadOnly Property AVI12Column() As System.Data.DataColumn
            Get
                Return Me.dcAVI12
            End Get
        End Property
        
        Public ReadOnly Property Q_AVI12Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVI12
            End Get
        End Property
        
        Public ReadOnly Property AVI12AttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI12Attr
            End Get
        End Property
        
        Public ReadOnly Property AVI12AltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI12AltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVI12IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI12Incre
            End Get
        End Property
        
        Public ReadOnly Property AVI12DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI12Decre
            End Get
        End Property
        
        Public ReadOnly Property AVI12RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI12Ricla
            End Get
        End Property
        
        Public ReadOnly Property AVI13Column() As System.Data.DataColumn
            Get
                Return Me.dcAVI13
            End Get
        End Property
        
        Public ReadOnly Property Q_AVI13Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVI13
            End Get
        End Property
        
        Public ReadOnly Property AVI13AttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI13Attr
            End Get
        End Property
        
        Public ReadOnly Property AVI13AltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI13AltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVI13IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI13Incre
            End Get
        End Property
        
        Public ReadOnly Property AVI13DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI13Decre
            End Get
        End Property
        
        Public ReadOnly Property AVI13RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI13Ricla
            End Get
        End Property
        
        ''' <summary>
        ''' AVITot repeats the same seven suffixes as the AVI1 to AVI13 items.
        ''' </summary>
        Public ReadOnly Property AVITotColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVITot
            End Get
        End Property
        
        Public ReadOnly Property Q_AVITotColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVITot
            End Get
        End Property
        
        Public ReadOnly Property AVITotAttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVITotAttr
            End Get
        End Property
        
        Public ReadOnly Property AVITotAltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVITotAltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVITotIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVITotIncre
            End Get
        End Property
        
        Public ReadOnly Property AVITotDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVITotDecre
            End Get
        End Property
        
        Public ReadOnly Property AVITotRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVITotRicla
            End Get
        End Property
        
        ''' <summary>
        ''' DiffArro and AVI13Altro sit between the AVITot group and the AVII group, outside the
        ''' seven-column pattern. AVI13Altro carries AVI13 in bridator name but is not part of the AVI13
        ''' group above.
        ''' </summary>
        Public ReadOnly Property DiffArroColumn() As System.Data.DataColumn
            Get
                Return Me.dcDiffArro
            End Get
        End Property
        
        Public ReadOnly Property AVI13AltroColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVI13Altro
            End Get
        End Property
        
        Public ReadOnly Property AVIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVII
            End Get
        End Property
        
        Public ReadOnly Property Q_AVIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVII
            End Get
        End Property
        
        Public ReadOnly Property AVIIAttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVIIAttr
            End Get
        End Property
        
        Public ReadOnly Property AVIIAltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVIIAltreDest
            End Get
        End Property
        
        ''' <summary>
        ''' AVIIIncre belongs to AVII and AVIIIIncre to AVIII, the same letter overlap as in the AII
        ''' and AIII groups.
        ''' </summary>
        Public ReadOnly Property AVIIIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVIIIncre
            End Get
        End Property
        
        Public ReadOnly Property AVIIDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVIIDecre
            End Get
        End Property
        
        Public ReadOnly Property AVIIRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVIIRicla
            End Get
        End Property
        
        Public ReadOnly Property AVIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVIII
            End Get
        End Property
        
        Public ReadOnly Property Q_AVIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AVIII
            End Get
        End Property
        
        Public ReadOnly Property AVIIIAttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVIIIAttr
            End Get
        End Property
        
        Public ReadOnly Property AVIIIAltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVIIIAltreDest
            End Get
        End Property
        
        Public ReadOnly Property AVIIIIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVIIIIncre
            End Get
        End Property
        
        Public ReadOnly Property AVIIIDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVIIIDecre
            End Get
        End Property
        
        Public ReadOnly Property AVIIIRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAVIIIRicla
            End Get
        End Property
        
        ''' <summary>
        ''' FILLER01 takes no part in the suffix pattern of the groups around it.
        ''' </summary>
        Public ReadOnly Property FILLER01Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER01
            End Get
        End Property
        
        ''' <summary>
        ''' The AIX group here starts at Q_AIX. The other AIX-prefixed accessors, AIXEse, AIXCop and
        ''' AIXRipDa, are near the top of the class.
        ''' </summary>
        Public ReadOnly Property Q_AIXColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AIX
            End Get
        End Property
        
        Public ReadOnly Property AIXAttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIXAttr
            End Get
        End Property
        
        Public ReadOnly Property AIXAltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIXAltreDest
            End Get
        End Property
        
        Public ReadOnly Property AIXIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIXIncre
            End Get
        End Property
        
        Public ReadOnly Property AIXDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIXDecre
            End Get
        End Property
        
        Public ReadOnly Property AIXRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIXRicla
            End Get
        End Property
        
        Public ReadOnly Property AXColumn() As System.Data.DataColumn
            Get
                Return Me.dcAX
            End Get
        End Property
        
        Public ReadOnly Property Q_AXColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AX
            End Get
        End Property
        
        Public ReadOnly Property AXAttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAXAttr
            End Get
        End Property
        
        Public ReadOnly Property AXAltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAXAltreDest
            End Get
        End Property
        
        Public ReadOnly Property AXIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAXIncre
            End Get
        End Property
        
        Public ReadOnly Property AXDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAXDecre
            End Get
        End Property
        
        Public ReadOnly Property AXRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcAXRicla
            End Get
        End Property
        
        ''' <summary>
        ''' The A group uses the bare prefix A, so AIncre, ADecre and ARicla belong to A, not AI.
        ''' AI's columns are AIIncre, AIDecre and AIRicla.
        ''' </summary>
        Public ReadOnly Property AColumn() As System.Data.DataColumn
            Get
                Return Me.dcA
            End Get
        End Property
        
        Public ReadOnly Property Q_AColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_A
            End Get
        End Property
        
        Public ReadOnly Property AAttrColumn() As System.Data.DataColumn
            Get
                Return Me.dcAAttr
            End Get
        End Property
        
        Public ReadOnly Property AAltreDestColumn() As System.Data.DataColumn
            Get
                Return Me.dcAAltreDest
            End Get
        End Property
        
        Public ReadOnly Property AIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIncre
            End Get
        End Property
        
        Public ReadOnly Property ADecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcADecre
            End Get
        End Property
        
        Public ReadOnly Property ARiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcARicla
            End Get
        End Property
        
        Public ReadOnly Property TotDettAltreRisColumn() As System.Data.DataColumn
            Get
                Return Me.dcTotDettAltreRis
            End Get
        End Property
        
        Public ReadOnly Property Q_TotDettAltreRisColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettAltreRis
            End Get
        End Property
        
        ''' <summary>
        ''' IncludiDettAIII and IncludiDettAV each come before a TotDett and Q_TotDett pair for the
        ''' same item. TotDettAltreRis, above, has only bridator Q_ counterpart.
        ''' </summary>
        Public ReadOnly Property IncludiDettAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcIncludiDettAIII
            End Get
        End Property
        
        Public ReadOnly Property TotDettAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcTotDettAIII
            End Get
        End Property
        
        Public ReadOnly Property Q_TotDettAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettAIII
            End Get
        End Property
        
        Public ReadOnly Property IncludiDettAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcIncludiDettAV
            End Get
        End Property
        
        Public ReadOnly Property TotDettAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcTotDettAV
            End Get
        End Property
        
        Public ReadOnly Property Q_TotDettAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettAV
            End Get
        End Property
        
        Public ReadOnly Property DettPN_MemoColumn() As System.Data.DataColumn
            Get
                Return Me.dcDettPN_Memo
            End Get
        End Property
        
        Public ReadOnly Property CommentoAColumn() As System.Data.DataColumn
            Get
                Return Me.dcCommentoA
            End Get
        End Property
        
        Public ReadOnly Property IntroADispColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroADisp
            End Get
        End Property
        
        Public ReadOnly Property RicStoricoColumn() As System.Data.DataColumn
            Get
                Return Me.dcRicStorico
            End Get
        End Property
        
        Public ReadOnly Property OrigineAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcOrigineAI
            End Get
        End Property
        
        Public ReadOnly Property PossibAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcPossibAI
            End Get
        End Property
        
        Public ReadOnly Property QuotaAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaAI
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdAI
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIAI
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIIAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIIAI
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIIIAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIIIAI
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreAI
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIAI
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIIAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIIAI
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIIIAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIIIAI
            End Get
        End Property
        
        Public ReadOnly Property OrigineAIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcOrigineAII
            End Get
        End Property
        
        Public ReadOnly Property PossibAIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcPossibAII
            End Get
        End Property
        
        Public ReadOnly Property QuotaAIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaAII
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdAIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdAII
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIAIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIAII
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIIAIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIIAII
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIIIAIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIIIAII
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreAIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreAII
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIAIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIAII
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIIAIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIIAII
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIIIAIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIIIAII
            End Get
        End Property
        
        Public ReadOnly Property OrigineAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcOrigineAIII
            End Get
        End Property
        
        Public ReadOnly Property PossibAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcPossibAIII
            End Get
        End Property
        
        Public ReadOnly Property QuotaAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaAIII
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdAIII
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIAIII
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIIAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIIAIII
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIIIAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIIIAIII
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreAIII
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIAIII
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIIAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIIAIII
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIIIAIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIIIAIII
            End Get
        End Property
        
        Public ReadOnly Property OrigineAIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcOrigineAIV
            End Get
        End Property
        
        Public ReadOnly Property PossibAIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcPossibAIV
            End Get
        End Property
        
        Public ReadOnly Property QuotaAIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaAIV
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdAIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdAIV
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIAIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIAIV
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIIAIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIIAIV
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIIIAIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIIIAIV
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreAIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreAIV
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIAIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIAIV
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIIAIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIIAIV
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIIIAIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIIIAIV
            End Get
        End Property
        
        Public ReadOnly Property OrigineAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcOrigineAV
            End Get
        End Property
        
        Public ReadOnly Property PossibAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcPossibAV
            End Get
        End Property
        
        Public ReadOnly Property QuotaAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaAV
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdAV
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIAV
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIIAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIIAV
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIIIAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIIIAV
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreAV
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIAV
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIIAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIIAV
            End Get
        End Property
        
        Public ReadOnly Property RiepAltreIIIAVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiepAltreIIIAV
            End Get
        End Property
        
        Public ReadOnly Property OrigineAVI1Column() As System.Data.DataColumn
            Get
                Return Me.dcOrigineAVI1
            End Get
        End Property
        
        Public ReadOnly Property PossibAVI1Column() As System.Data.DataColumn
            Get
                Return Me.dcPossibAVI1
            End Get
        End Property
        
        Public ReadOnly Property QuotaAVI1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaAVI1
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdAVI1Column() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdAVI1
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIAVI1Column() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIAVI1
            End Get
        End Property
        
        Public ReadOnly Property RiepCopPerdIIAVI1Column() As System.Data.DataColumn
            Get
                Return Me.dcRiepCopPerdIIAVI1
            End Get
        End Property
        
    End Class
    
End Class
