Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Public ReadOnly Property BIII4RivalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4Rival
            End Get
        End Property
        
        Public ReadOnly Property BIII4RiclaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4Ricla
            End Get
        End Property
        
        Public ReadOnly Property BIII4AltreVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4AltreVar
            End Get
        End Property
        
        Public ReadOnly Property BIII4TotVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4TotVar
            End Get
        End Property
        
        Public ReadOnly Property BIII4CostoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4Costo
            End Get
        End Property
        
        Public ReadOnly Property BIII4RivalTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4RivalTot
            End Get
        End Property
        
        Public ReadOnly Property BIII4SvalTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4SvalTot
            End Get
        End Property
        
        Public ReadOnly Property CommentoBIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoBIII
            End Get
        End Property
        
        Public ReadOnly Property BIIIIncreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIIIncre
            End Get
        End Property
        
        Public ReadOnly Property BIIIDecreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIIDecre
            End Get
        End Property
        
        Public ReadOnly Property BIIISvalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIISval
            End Get
        End Property
        
        Public ReadOnly Property BIIIRivalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIIRival
            End Get
        End Property
        
        Public ReadOnly Property BIIIRiclaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIIRicla
            End Get
        End Property
        
        Public ReadOnly Property BIIIAltreVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIIAltreVar
            End Get
        End Property
        
        Public ReadOnly Property BIIITotVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIITotVar
            End Get
        End Property
        
        Public ReadOnly Property BIIICostoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIICosto
            End Get
        End Property
        
        Public ReadOnly Property BIIIRivalTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIIRivalTot
            End Get
        End Property
        
        Public ReadOnly Property BIIISvalTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIISvalTot
            End Get
        End Property
        
        Public ReadOnly Property BTotIncreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotIncre
            End Get
        End Property
        
        Public ReadOnly Property BTotDecreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotDecre
            End Get
        End Property
        
        Public ReadOnly Property BTotAmmoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotAmmo
            End Get
        End Property
        
        Public ReadOnly Property BTotSvalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotSval
            End Get
        End Property
        
        Public ReadOnly Property BTotRivalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotRival
            End Get
        End Property
        
        Public ReadOnly Property BTotRiclaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotRicla
            End Get
        End Property
        
        Public ReadOnly Property BTotAltreVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotAltreVar
            End Get
        End Property
        
        Public ReadOnly Property BTotTotVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotTotVar
            End Get
        End Property
        
        Public ReadOnly Property BTotCostoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotCosto
            End Get
        End Property
        
        Public ReadOnly Property BTotRivalTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotRivalTot
            End Get
        End Property
        
        Public ReadOnly Property BTotSvalTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotSvalTot
            End Get
        End Property
        
        Public ReadOnly Property BTotAmmoTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotAmmoTot
            End Get
        End Property
        
        Public ReadOnly Property CommentoMovImmoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoMovImmo
            End Get
        End Property
        
        Public ReadOnly Property CommentoImmoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoImmo
            End Get
        End Property
        
        Public ReadOnly Property IntroBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroBIII2
            End Get
        End Property
        
        Public ReadOnly Property BIII2aColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2a
            End Get
        End Property
        
        Public ReadOnly Property BIII2aVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2aVar
            End Get
        End Property
        
        Public ReadOnly Property BIII2aEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2aEntro
            End Get
        End Property
        
        Public ReadOnly Property BIII2aOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2aOltre
            End Get
        End Property
        
        Public ReadOnly Property BIII2aOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2aOltre5
            End Get
        End Property
        
        Public ReadOnly Property BIII2bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2b
            End Get
        End Property
        
        Public ReadOnly Property BIII2bVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2bVar
            End Get
        End Property
        
        Public ReadOnly Property BIII2bEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2bEntro
            End Get
        End Property
        
        Public ReadOnly Property BIII2bOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2bOltre
            End Get
        End Property
        
        Public ReadOnly Property BIII2bOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2bOltre5
            End Get
        End Property
        
        Public ReadOnly Property BIII2cColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2c
            End Get
        End Property
        
        Public ReadOnly Property BIII2cVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2cVar
            End Get
        End Property
        
        Public ReadOnly Property BIII2cEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2cEntro
            End Get
        End Property
        
        Public ReadOnly Property BIII2cOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2cOltre
            End Get
        End Property
        
        Public ReadOnly Property BIII2cOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2cOltre5
            End Get
        End Property
        
        Public ReadOnly Property BIII2dColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2d
            End Get
        End Property
        
        Public ReadOnly Property BIII2dVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dVar
            End Get
        End Property
        
        Public ReadOnly Property BIII2dEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dEntro
            End Get
        End Property
        
        Public ReadOnly Property BIII2dOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dOltre
            End Get
        End Property
        
        Public ReadOnly Property BIII2dOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dOltre5
            End Get
        End Property
        
        Public ReadOnly Property BIII2dbisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dbis
            End Get
        End Property
        
        Public ReadOnly Property BIII2dbisVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dbisVar
            End Get
        End Property
        
        Public ReadOnly Property BIII2dbisEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dbisEntro
            End Get
        End Property
        
        Public ReadOnly Property BIII2dbisOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dbisOltre
            End Get
        End Property
        
        Public ReadOnly Property BIII2dbisOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dbisOltre5
            End Get
        End Property
        
        Public ReadOnly Property BIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2
            End Get
        End Property
        
        Public ReadOnly Property BIII2VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2Var
            End Get
        End Property
        
        Public ReadOnly Property BIII2EntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2Entro
            End Get
        End Property
        
        Public ReadOnly Property BIII2OltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2Oltre
            End Get
        End Property
        
        Public ReadOnly Property BIII2Oltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2Oltre5
            End Get
        End Property
        
        Public ReadOnly Property ValIniFndSvalBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcValIniFndSvalBIII2
            End Get
        End Property
        
        Public ReadOnly Property CalcValIniFSvalBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcValIniFSvalBIII2
            End Get
        End Property
        
        Public ReadOnly Property IncludiFndSvalBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiFndSvalBIII2
            End Get
        End Property
        
        Public ReadOnly Property IncreFndSvalBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncreFndSvalBIII2
            End Get
        End Property
        
        Public ReadOnly Property DecreFndSvalBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDecreFndSvalBIII2
            End Get
        End Property
        
        Public ReadOnly Property ValFinFndSvalBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcValFinFndSvalBIII2
            End Get
        End Property
        
        Public ReadOnly Property CommentoBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoBIII2
            End Get
        End Property
        
        Public ReadOnly Property IntroPartContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroPartContr
            End Get
        End Property
        
        Public ReadOnly Property TotPartContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPartContr
            End Get
        End Property
        
        Public ReadOnly Property CommentoPartContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoPartContr
            End Get
        End Property
        
        Public ReadOnly Property IntroPartCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroPartColl
            End Get
        End Property
        
        Public ReadOnly Property TotPartCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPartColl
            End Get
        End Property
        
        Public ReadOnly Property CommentoPartCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoPartColl
            End Get
        End Property
        
        Public ReadOnly Property IntroCreImmGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCreImmGeo
            End Get
        End Property
        
        Public ReadOnly Property CommentoCreImmGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCreImmGeo
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII2aColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_BIII2a
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII2bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_BIII2b
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII2cColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_BIII2c
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII2dColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_BIII2d
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII2dbisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_BIII2dbis
            End Get
        End Property
        
        Public ReadOnly Property IntroCreRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCreRetro
            End Get
        End Property
        
        Public ReadOnly Property CreRetroContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreRetroContr
            End Get
        End Property
        
        Public ReadOnly Property CreRetroCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreRetroColl
            End Get
        End Property
        
        Public ReadOnly Property CreRetroCrantiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreRetroCranti
            End Get
        End Property
        
        Public ReadOnly Property CreRetroControlloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreRetroControllo
            End Get
        End Property
        
        Public ReadOnly Property CreRetroAltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreRetroAltri
            End Get
        End Property
        
        Public ReadOnly Property CreRetroTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreRetroTot
            End Get
        End Property
        
        Public ReadOnly Property CommentoCreRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCreRetro
            End Get
        End Property
        
        Public ReadOnly Property IntroValImmoFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroValImmoFin
            End Get
        End Property
        
        Public ReadOnly Property PartContrValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartContrValCont
            End Get
        End Property
        
        Public ReadOnly Property PartContrFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartContrFair
            End Get
        End Property
        
        Public ReadOnly Property PartSottoValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartSottoValCont
            End Get
        End Property
        
        Public ReadOnly Property PartSottoFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartSottoFair
            End Get
        End Property
        
        Public ReadOnly Property PartAltreValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartAltreValCont
            End Get
        End Property
        
        Public ReadOnly Property PartAltreFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartAltreFair
            End Get
        End Property
        
        Public ReadOnly Property CreContrValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreContrValCont
            End Get
        End Property
        
        Public ReadOnly Property CreContrFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreContrFair
            End Get
        End Property
        
        Public ReadOnly Property CreCollValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreCollValCont
            End Get
        End Property
        
        Public ReadOnly Property CreCollFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreCollFair
            End Get
        End Property
        
        Public ReadOnly Property CreCantiValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreCantiValCont
            End Get
        End Property
        
        Public ReadOnly Property CreCantiFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreCantiFair
            End Get
        End Property
        
        Public ReadOnly Property CreAltriValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreAltriValCont
            End Get
        End Property
        
        Public ReadOnly Property CreAltriFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreAltriFair
            End Get
        End Property
        
        Public ReadOnly Property CreSottoValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreSottoValCont
            End Get
        End Property
        
        Public ReadOnly Property CreSottoFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreSottoFair
            End Get
        End Property
        
        Public ReadOnly Property AlTitoliValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAlTitoliValCont
            End Get
        End Property
        
        Public ReadOnly Property AlTitoliFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAlTitoliFair
            End Get
        End Property
        
        Public ReadOnly Property CommentoValImmoFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoValImmoFin
            End Get
        End Property
        
        Public ReadOnly Property CommentoImmoFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoImmoFin
            End Get
        End Property
        
        Public ReadOnly Property IntroCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroC
            End Get
        End Property
        
        Public ReadOnly Property IntroCIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCI
            End Get
        End Property
        
        Public ReadOnly Property CI1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI1
            End Get
        End Property
        
        Public ReadOnly Property CI1VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI1Var
            End Get
        End Property
        
        Public ReadOnly Property CI2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI2
            End Get
        End Property
        
        Public ReadOnly Property CI2VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI2Var
            End Get
        End Property
        
        Public ReadOnly Property CI3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI3
            End Get
        End Property
        
        Public ReadOnly Property CI3VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI3Var
            End Get
        End Property
        
        Public ReadOnly Property CI4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI4
            End Get
        End Property
        
        Public ReadOnly Property CI4VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI4Var
            End Get
        End Property
        
        Public ReadOnly Property CI5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI5
            End Get
        End Property
        
        Public ReadOnly Property CI5VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI5Var
            End Get
        End Property
        
        Public ReadOnly Property CIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI
            End Get
        End Property
        
        Public ReadOnly Property CIVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIVar
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCI
            End Get
        End Property
        
        Public ReadOnly Property IntroCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCII
            End Get
        End Property
        
        Public ReadOnly Property IntroCIIVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCIIVar
            End Get
        End Property
        
        Public ReadOnly Property CII1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII1
            End Get
        End Property
        
        Public ReadOnly Property CII1VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII1Var
            End Get
        End Property
        
        Public ReadOnly Property CII1EntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII1Entro
            End Get
        End Property
        
        Public ReadOnly Property CII1OltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII1Oltre
            End Get
        End Property
        
        Public ReadOnly Property CII1Oltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII1Oltre5
            End Get
        End Property
        
        Public ReadOnly Property CII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII2
            End Get
        End Property
        
        Public ReadOnly Property CII2VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII2Var
            End Get
        End Property
        
        Public ReadOnly Property CII2EntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII2Entro
            End Get
        End Property
        
        Public ReadOnly Property CII2OltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII2Oltre
            End Get
        End Property
        
        Public ReadOnly Property CII2Oltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII2Oltre5
            End Get
        End Property
        
        Public ReadOnly Property CII3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII3
            End Get
        End Property
        
        Public ReadOnly Property CII3VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII3Var
            End Get
        End Property
        
        Public ReadOnly Property CII3EntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII3Entro
            End Get
        End Property
        
        Public ReadOnly Property CII3OltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII3Oltre
            End Get
        End Property
        
        Public ReadOnly Property CII3Oltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII3Oltre5
            End Get
        End Property
        
        Public ReadOnly Property CII4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII4
            End Get
        End Property
        
        Public ReadOnly Property CII4VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII4Var
            End Get
        End Property
        
        Public ReadOnly Property CII4EntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII4Entro
            End Get
        End Property
        
        Public ReadOnly Property CII4OltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII4Oltre
            End Get
        End Property
        
        Public ReadOnly Property CII4Oltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII4Oltre5
            End Get
        End Property
        
        Public ReadOnly Property CII5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5
            End Get
        End Property
        
        Public ReadOnly Property CII5VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5Var
            End Get
        End Property
        
        Public ReadOnly Property CII5EntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5Entro
            End Get
        End Property
        
        Public ReadOnly Property CII5OltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5Oltre
            End Get
        End Property
        
        Public ReadOnly Property CII5Oltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5Oltre5
            End Get
        End Property
        
        Public ReadOnly Property CII5bisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bis
            End Get
        End Property
        
        Public ReadOnly Property CII5bisVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bisVar
            End Get
        End Property
        
        Public ReadOnly Property CII5bisEntroContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bisEntroCont
            End Get
        End Property
        
        Public ReadOnly Property CII5bisEntroImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bisEntroImp
            End Get
        End Property
        
        Public ReadOnly Property CII5bisEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bisEntro
            End Get
        End Property
        
        Public ReadOnly Property CII5bisOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bisOltre
            End Get
        End Property
        
        Public ReadOnly Property CII5bisOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bisOltre5
            End Get
        End Property
        
        Public ReadOnly Property CII5terColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5ter
            End Get
        End Property
        
        Public ReadOnly Property CII5terVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5terVar
            End Get
        End Property
        
        Public ReadOnly Property FILLER01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFILLER01
            End Get
        End Property
        
        Public ReadOnly Property FILLER02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFILLER02
            End Get
        End Property
        
        Public ReadOnly Property FILLER03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFILLER03
            End Get
        End Property
        
        Public ReadOnly Property CII5quaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5quater
            End Get
        End Property
        
        Public ReadOnly Property CII5quaterVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5quaterVar
            End Get
        End Property
        
        Public ReadOnly Property CII5quaterEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5quaterEntro
            End Get
        End Property
        
        Public ReadOnly Property CII5quaterOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5quaterOltre
            End Get
        End Property
        
        Public ReadOnly Property CII5quaterOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5quaterOltre5
            End Get
        End Property
        
        Public ReadOnly Property CIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII
            End Get
        End Property
        
        Public ReadOnly Property CIIVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIIVar
            End Get
        End Property
        
        Public ReadOnly Property CIIEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIIEntro
            End Get
        End Property
        
        Public ReadOnly Property CIIOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIIOltre
            End Get
        End Property
        
        Public ReadOnly Property CIIOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIIOltre5
            End Get
        End Property
        
        Public ReadOnly Property ValIniFndSvalCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcValIniFndSvalCII
            End Get
        End Property
        
        Public ReadOnly Property CalcValIniFSvalCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcValIniFSvalCII
            End Get
        End Property
        
        Public ReadOnly Property IncludiFndSvalCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiFndSvalCII
            End Get
        End Property
        
        Public ReadOnly Property IncreFndSvalCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncreFndSvalCII
            End Get
        End Property
        
        Public ReadOnly Property DecreFndSvalCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDecreFndSvalCII
            End Get
        End Property
        
        Public ReadOnly Property ValFinFndSvalCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcValFinFndSvalCII
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIIVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCIIVar
            End Get
        End Property
        
        Public ReadOnly Property IntroCIIGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCIIGeo
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIIGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCIIGeo
            End Get
        End Property
        
        Public ReadOnly Property Q_CII1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII1
            End Get
        End Property
        
        Public ReadOnly Property Q_CII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII2
            End Get
        End Property
        
        Public ReadOnly Property Q_CII3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII3
            End Get
        End Property
        
        Public ReadOnly Property Q_CII4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII4
            End Get
        End Property
        
        Public ReadOnly Property Q_CII5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII5
            End Get
        End Property
        
        Public ReadOnly Property Q_CII5bisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII5bis
            End Get
        End Property
        
        Public ReadOnly Property Q_CII5terColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII5ter
            End Get
        End Property
        
        Public ReadOnly Property Q_CII5quaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII5quater
            End Get
        End Property
        
        Public ReadOnly Property IntroCIIRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCIIRetro
            End Get
        End Property
        
        Public ReadOnly Property CII1RetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII1Retro
            End Get
        End Property
        
        Public ReadOnly Property CII2RetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII2Retro
            End Get
        End Property
        
        Public ReadOnly Property CII3RetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII3Retro
            End Get
        End Property
        
        Public ReadOnly Property CII4RetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII4Retro
            End Get
        End Property
        
        Public ReadOnly Property CII5RetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5Retro
            End Get
        End Property
        
        Public ReadOnly Property CII5quaterRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5quaterRetro
            End Get
        End Property
        
        Public ReadOnly Property CIIRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIIRetro
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIIRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCIIRetro
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCII
            End Get
        End Property
        
        Public ReadOnly Property IntroCIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCIII
            End Get
        End Property
        
        Public ReadOnly Property CIII1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII1
            End Get
        End Property
        
        Public ReadOnly Property CIII1VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII1Var
            End Get
        End Property
        
        Public ReadOnly Property CIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII2
            End Get
        End Property
        
        Public ReadOnly Property CIII2VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII2Var
            End Get
        End Property
        
        Public ReadOnly Property CIII3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII3
            End Get
        End Property
        
        Public ReadOnly Property CIII3VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII3Var
            End Get
        End Property
        
        Public ReadOnly Property CIII3bisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII3bis
            End Get
        End Property
        
        Public ReadOnly Property CIII3bisVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII3bisVar
            End Get
        End Property
        
        Public ReadOnly Property CIII4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII4
            End Get
        End Property
        
        Public ReadOnly Property CIII4VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII4Var
            End Get
        End Property
        
        Public ReadOnly Property CIII5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII5
            End Get
        End Property
        
        Public ReadOnly Property CIII5VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII5Var
            End Get
        End Property
        
        Public ReadOnly Property CIII6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII6
            End Get
        End Property
        
        Public ReadOnly Property CIII6VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII6Var
            End Get
        End Property
        
        Public ReadOnly Property CIII7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII7
            End Get
        End Property
        
        Public ReadOnly Property CIII7VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII7Var
            End Get
        End Property
        
        Public ReadOnly Property CIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII
            End Get
        End Property
        
        Public ReadOnly Property CIIIVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIIIVar
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCIII
            End Get
        End Property
        
        Public ReadOnly Property IntroPartContrACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroPartContrAC
            End Get
        End Property
        
        Public ReadOnly Property TotPartContrACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPartContrAC
            End Get
        End Property
        
        Public ReadOnly Property CommentoPartContrACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoPartContrAC
            End Get
        End Property
        
        Public ReadOnly Property IntroPartCollACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroPartCollAC
            End Get
        End Property
        
        Public ReadOnly Property TotPartCollACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPartCollAC
            End Get
        End Property
        
        Public ReadOnly Property CommentoPartCollACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoPartCollAC
            End Get
        End Property
        
        Public ReadOnly Property IntroCIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCIV
            End Get
        End Property
        
        Public ReadOnly Property CIV1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV1
            End Get
        End Property
        
        Public ReadOnly Property CIV1VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV1Var
            End Get
        End Property
        
        Public ReadOnly Property CIV2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV2
            End Get
        End Property
        
        Public ReadOnly Property CIV2VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV2Var
            End Get
        End Property
        
        Public ReadOnly Property CIV3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV3
            End Get
        End Property
        
        Public ReadOnly Property CIV3VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV3Var
            End Get
        End Property
        
        Public ReadOnly Property CIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV
            End Get
        End Property
        
        Public ReadOnly Property CIVVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIVVar
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCIV
            End Get
        End Property
        
        Public ReadOnly Property CommentoCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoC
            End Get
        End Property
        
        Public ReadOnly Property IntroDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroD
            End Get
        End Property
        
        Public ReadOnly Property DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD
            End Get
        End Property
        
        Public ReadOnly Property VarDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD
            End Get
        End Property
        
        Public ReadOnly Property RateiAttiviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRateiAttivi
            End Get
        End Property
        
        Public ReadOnly Property VarRateiAttiviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarRateiAttivi
            End Get
        End Property
        
        Public ReadOnly Property RiscontiAttiviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRiscontiAttivi
            End Get
        End Property
        
        Public ReadOnly Property VarRiscontiAttiviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarRiscontiAttivi
            End Get
        End Property
        
        Public ReadOnly Property Q_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D
            End Get
        End Property
        
        Public ReadOnly Property IncludiDettDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiDettD
            End Get
        End Property
        
        Public ReadOnly Property TotDettDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettD
            End Get
        End Property
        
        Public ReadOnly Property Q_TotDettDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettD
            End Get
        End Property
        
        Public ReadOnly Property CommentoDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoD
            End Get
        End Property
        
        Public ReadOnly Property IntroOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroOneri
            End Get
        End Property
        
        Public ReadOnly Property BI1OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBI1Oneri
            End Get
        End Property
        
        Public ReadOnly Property BI2OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBI2Oneri
            End Get
        End Property
        
        Public ReadOnly Property BI3OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBI3Oneri
            End Get
        End Property
        
        Public ReadOnly Property BI4OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBI4Oneri
            End Get
        End Property
        
        Public ReadOnly Property BI5OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBI5Oneri
            End Get
        End Property
        
        Public ReadOnly Property BIAltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIAltre
            End Get
        End Property
        
        Public ReadOnly Property BII1OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBII1Oneri
            End Get
        End Property
        
        Public ReadOnly Property BII2OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBII2Oneri
            End Get
        End Property
        
        Public ReadOnly Property BII3OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBII3Oneri
            End Get
        End Property
        
        Public ReadOnly Property BII4OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBII4Oneri
            End Get
        End Property
        
        Public ReadOnly Property BII5OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBII5Oneri
            End Get
        End Property
        
        Public ReadOnly Property ProdottiOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProdottiOneri
            End Get
        End Property
        
        Public ReadOnly Property LavoriOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLavoriOneri
            End Get
        End Property
        
        Public ReadOnly Property ProdFinitiOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProdFinitiOneri
            End Get
        End Property
        
        Public ReadOnly Property AccontiOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccontiOneri
            End Get
        End Property
        
        Public ReadOnly Property TotaleOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotaleOneri
            End Get
        End Property
        
        Public ReadOnly Property BIOneriAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIOneriAbb
            End Get
        End Property
        
        Public ReadOnly Property BIIOneriAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIOneriAbb
            End Get
        End Property
        
        Public ReadOnly Property RimOneriAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRimOneriAbb
            End Get
        End Property
        
        Public ReadOnly Property CommentoOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoOneri
            End Get
        End Property
        
        Public ReadOnly Property CommentoAttivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoAttivo
            End Get
        End Property
    End Class
    
End Class
