Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_184
    Inherits DataSetBase
    Partial Public Class _750_184DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        ''' <summary>
        ''' Column accessors, one per form field. Referring to a column through these properties
        ''' rather than by bridator name string makes a renamed field fail at compile time instead of at
        ''' run time.
        ''' </summary>
        Public ReadOnly Property S104DispLiqColumn() As DataColumn
            Get
                Return Me.dcS104DispLiq
            End Get
        End Property

        Public ReadOnly Property S105RatRiscAttColumn() As DataColumn
            Get
                Return Me.dcS105RatRiscAtt
            End Get
        End Property

        Public ReadOnly Property S106TotAttivoColumn() As DataColumn
            Get
                Return Me.dcS106TotAttivo
            End Get
        End Property

        Public ReadOnly Property S107PNColumn() As DataColumn
            Get
                Return Me.dcS107PN
            End Get
        End Property

        Public ReadOnly Property S108FdoRiscColumn() As DataColumn
            Get
                Return Me.dcS108FdoRisc
            End Get
        End Property

        Public ReadOnly Property S109TFRColumn() As DataColumn
            Get
                Return Me.dcS109TFR
            End Get
        End Property

        Public ReadOnly Property S110DebEntro12Column() As DataColumn
            Get
                Return Me.dcS110DebEntro12
            End Get
        End Property

        Public ReadOnly Property S111DebOltre12Column() As DataColumn
            Get
                Return Me.dcS111DebOltre12
            End Get
        End Property

        Public ReadOnly Property S112DebForColumn() As DataColumn
            Get
                Return Me.dcS112DebFor
            End Get
        End Property

        Public ReadOnly Property S113AltriDebColumn() As DataColumn
            Get
                Return Me.dcS113AltriDeb
            End Get
        End Property

        Public ReadOnly Property S114RatRiscPassColumn() As DataColumn
            Get
                Return Me.dcS114RatRiscPass
            End Get
        End Property

        Public ReadOnly Property S115TotPassivoColumn() As DataColumn
            Get
                Return Me.dcS115TotPassivo
            End Get
        End Property

        Public ReadOnly Property S116RicColumn() As DataColumn
            Get
                Return Me.dcS116Ric
            End Get
        End Property

        ''' <summary>
        ''' Line S117 is split into two column fields, c1 and c2. Later lines use the same c1, c2, …
        ''' suffix for fields that share one form line.
        ''' </summary>
        Public ReadOnly Property S117_c1CostiDipColumn() As DataColumn
            Get
                Return Me.dcS117_c1CostiDip
            End Get
        End Property

        Public ReadOnly Property S117_c2CostiColumn() As DataColumn
            Get
                Return Me.dcS117_c2Costi
            End Get
        End Property

        Public ReadOnly Property S118_c1NumAttiColumn() As DataColumn
            Get
                Return Me.dcS118_c1NumAtti
            End Get
        End Property

        Public ReadOnly Property S118_c2MinusvColumn() As DataColumn
            Get
                Return Me.dcS118_c2Minusv
            End Get
        End Property

        Public ReadOnly Property S119_c1NumAttiColumn() As DataColumn
            Get
                Return Me.dcS119_c1NumAtti
            End Get
        End Property

        Public ReadOnly Property S119_c2MinusvColumn() As DataColumn
            Get
                Return Me.dcS119_c2Minusv
            End Get
        End Property

        Public ReadOnly Property S119_c3NumAttiColumn() As DataColumn
            Get
                Return Me.dcS119_c3NumAtti
            End Get
        End Property

        Public ReadOnly Property S119_c4MinusvColumn() As DataColumn
            Get
                Return Me.dcS119_c4Minusv
            End Get
        End Property

        Public ReadOnly Property S119_c5DividendiColumn() As DataColumn
            Get
                Return Me.dcS119_c5Dividendi
            End Get
        End Property

        Public ReadOnly Property S120VarCritValColumn() As DataColumn
            Get
                Return Me.dcS120VarCritVal
            End Get
        End Property

        ''' <summary>
        ''' Lines S121, S122 and S123 each carry the same seven fields in the same order. A field
        ''' added to or removed from one block should be matched in the other two so that code can
        ''' treat them alike.
        ''' </summary>
        Public ReadOnly Property S121CodFisColumn() As DataColumn
            Get
                Return Me.dcS121CodFis
            End Get
        End Property

        Public ReadOnly Property S121IdEstColumn() As DataColumn
            Get
                Return Me.dcS121IdEst
            End Get
        End Property

        Public ReadOnly Property S121InvDirettoColumn() As DataColumn
            Get
                Return Me.dcS121InvDiretto
            End Get
        End Property

        Public ReadOnly Property S121TipoStartUpColumn() As DataColumn
            Get
                Return Me.dcS121TipoStartUp
            End Get
        End Property

        Public ReadOnly Property S121TrasparenzaColumn() As DataColumn
            Get
                Return Me.dcS121Trasparenza
            End Get
        End Property

        Public ReadOnly Property S121InvestimentoColumn() As DataColumn
            Get
                Return Me.dcS121Investimento
            End Get
        End Property

        Public ReadOnly Property S121DetrazioneColumn() As DataColumn
            Get
                Return Me.dcS121Detrazione
            End Get
        End Property

        Public ReadOnly Property S122CodFisColumn() As DataColumn
            Get
                Return Me.dcS122CodFis
            End Get
        End Property

        Public ReadOnly Property S122IdEstColumn() As DataColumn
            Get
                Return Me.dcS122IdEst
            End Get
        End Property

        Public ReadOnly Property S122InvDirettoColumn() As DataColumn
            Get
                Return Me.dcS122InvDiretto
            End Get
        End Property

        Public ReadOnly Property S122TipoStartUpColumn() As DataColumn
            Get
                Return Me.dcS122TipoStartUp
            End Get
        End Property

        Public ReadOnly Property S122TrasparenzaColumn() As DataColumn
            Get
                Return Me.dcS122Trasparenza
            End Get
        End Property

        Public ReadOnly Property S122InvestimentoColumn() As DataColumn
            Get
                Return Me.dcS122Investimento
            End Get
        End Property

        Public ReadOnly Property S122DetrazioneColumn() As DataColumn
            Get
                Return Me.dcS122Detrazione
            End Get
        End Property

        Public ReadOnly Property S123CodFisColumn() As DataColumn
            Get
                Return Me.dcS123CodFis
            End Get
        End Property

        Public ReadOnly Property S123IdEstColumn() As DataColumn
            Get
                Return Me.dcS123IdEst
            End Get
        End Property

        Public ReadOnly Property S123InvDirettoColumn() As DataColumn
            Get
                Return Me.dcS123InvDiretto
            End Get
        End Property

        Public ReadOnly Property S123TipoStartUpColumn() As DataColumn
            Get
                Return Me.dcS123TipoStartUp
            End Get
        End Property

        Public ReadOnly Property S123TrasparenzaColumn() As DataColumn
            Get
                Return Me.dcS123Trasparenza
            End Get
        End Property

        Public ReadOnly Property S123InvestimentoColumn() As DataColumn
            Get
                Return Me.dcS123Investimento
            End Get
        End Property

        Public ReadOnly Property S123DetrazioneColumn() As DataColumn
            Get
                Return Me.dcS123Detrazione
            End Get
        End Property

        Public ReadOnly Property S124Column() As DataColumn
            Get
                Return Me.dcS124
            End Get
        End Property

        ''' <summary>
        ''' Lines S130 to S133 repeat the same six fields, one block per line. Keep the four blocks
        ''' in step when changing any of them.
        ''' </summary>
        Public ReadOnly Property S130CodZFUColumn() As DataColumn
            Get
                Return Me.dcS130CodZFU
            End Get
        End Property

        Public ReadOnly Property S130PerImpColumn() As DataColumn
            Get
                Return Me.dcS130PerImp
            End Get
        End Property

        Public ReadOnly Property S130DipColumn() As DataColumn
            Get
                Return Me.dcS130Dip
            End Get
        End Property

        Public ReadOnly Property S130ReddZFUColumn() As DataColumn
            Get
                Return Me.dcS130ReddZFU
            End Get
        End Property

        Public ReadOnly Property S130ReddFruitoColumn() As DataColumn
            Get
                Return Me.dcS130ReddFruito
            End Get
        End Property

        Public ReadOnly Property S130CodFisColumn() As DataColumn
            Get
                Return Me.dcS130CodFis
            End Get
        End Property

        Public ReadOnly Property S131CodZFUColumn() As DataColumn
            Get
                Return Me.dcS131CodZFU
            End Get
        End Property

        Public ReadOnly Property S131PerImpColumn() As DataColumn
            Get
                Return Me.dcS131PerImp
            End Get
        End Property

        Public ReadOnly Property S131DipColumn() As DataColumn
            Get
                Return Me.dcS131Dip
            End Get
        End Property

        Public ReadOnly Property S131ReddZFUColumn() As DataColumn
            Get
                Return Me.dcS131ReddZFU
            End Get
        End Property

        Public ReadOnly Property S131ReddFruitoColumn() As DataColumn
            Get
                Return Me.dcS131ReddFruito
            End Get
        End Property

        Public ReadOnly Property S131CodFisColumn() As DataColumn
            Get
                Return Me.dcS131CodFis
            End Get
        End Property

        Public ReadOnly Property S132CodZFUColumn() As DataColumn
            Get
                Return Me.dcS132CodZFU
            End Get
        End Property

        Public ReadOnly Property S132PerImpColumn() As DataColumn
            Get
                Return Me.dcS132PerImp
            End Get
        End Property

        Public ReadOnly Property S132DipColumn() As DataColumn
            Get
                Return Me.dcS132Dip
            End Get
        End Property

        Public ReadOnly Property S132ReddZFUColumn() As DataColumn
            Get
                Return Me.dcS132ReddZFU
            End Get
        End Property

        Public ReadOnly Property S132ReddFruitoColumn() As DataColumn
            Get
                Return Me.dcS132ReddFruito
            End Get
        End Property

        Public ReadOnly Property S132CodFisColumn() As DataColumn
            Get
                Return Me.dcS132CodFis
            End Get
        End Property

        Public ReadOnly Property S133CodZFUColumn() As DataColumn
            Get
                Return Me.dcS133CodZFU
            End Get
        End Property

        Public ReadOnly Property S133PerImpColumn() As DataColumn
            Get
                Return Me.dcS133PerImp
            End Get
        End Property

        Public ReadOnly Property S133DipColumn() As DataColumn
            Get
                Return Me.dcS133Dip
            End Get
        End Property

        Public ReadOnly Property S133ReddZFUColumn() As DataColumn
            Get
                Return Me.dcS133ReddZFU
            End Get
        End Property

        Public ReadOnly Property S133ReddFruitoColumn() As DataColumn
            Get
                Return Me.dcS133ReddFruito
            End Get
        End Property

        Public ReadOnly Property S133CodFisColumn() As DataColumn
            Get
                Return Me.dcS133CodFis
            End Get
        End Property

        ''' <summary>
        ''' The S134 columns pair each income column with a loss column for the same code letter.
        ''' </summary>
        Public ReadOnly Property S134ReddEsRF_ZColumn() As DataColumn
            Get
                Return Me.dcS134ReddEsRF_Z
            End Get
        End Property

        Public ReadOnly Property S134ReddEsRG_ZColumn() As DataColumn
            Get
                Return Me.dcS134ReddEsRG_Z
            End Get
        End Property

        Public ReadOnly Property S134ReddEsRH_ZColumn() As DataColumn
            Get
                Return Me.dcS134ReddEsRH_Z
            End Get
        End Property

        Public ReadOnly Property S134ReddEsRE_ZColumn() As DataColumn
            Get
                Return Me.dcS134ReddEsRE_Z
            End Get
        End Property

        Public ReadOnly Property S134PerdRF_ZColumn() As DataColumn
            Get
                Return Me.dcS134PerdRF_Z
            End Get
        End Property

        Public ReadOnly Property S134PerdRG_ZColumn() As DataColumn
            Get
                Return Me.dcS134PerdRG_Z
            End Get
        End Property

        Public ReadOnly Property S134PerdRH_ZColumn() As DataColumn
            Get
                Return Me.dcS134PerdRH_Z
            End Get
        End Property

        Public ReadOnly Property S134PerdREColumn() As DataColumn
            Get
                Return Me.dcS134PerdRE
            End Get
        End Property

        Public ReadOnly Property S134PerdRHDiCuiIll_ZColumn() As DataColumn
            Get
                Return Me.dcS134PerdRHDiCuiIll_Z
            End Get
        End Property

        Public ReadOnly Property S135_Ent_AColumn() As DataColumn
            Get
                Return Me.dcS135_Ent_A
            End Get
        End Property

        Public ReadOnly Property S135_Ent_BColumn() As DataColumn
            Get
                Return Me.dcS135_Ent_B
            End Get
        End Property

        Public ReadOnly Property S135_Ent_CColumn() As DataColumn
            Get
                Return Me.dcS135_Ent_C
            End Get
        End Property

        Public ReadOnly Property S135_Ent_DColumn() As DataColumn
            Get
                Return Me.dcS135_Ent_D
            End Get
        End Property

        Public ReadOnly Property S135_Ent_EColumn() As DataColumn
            Get
                Return Me.dcS135_Ent_E
            End Get
        End Property

        Public ReadOnly Property S135_Cont_AColumn() As DataColumn
            Get
                Return Me.dcS135_Cont_A
            End Get
        End Property

        Public ReadOnly Property S135_Cont_BColumn() As DataColumn
            Get
                Return Me.dcS135_Cont_B
            End Get
        End Property

        Public ReadOnly Property S135_c1Column() As DataColumn
            Get
                Return Me.dcS135_c1
            End Get
        End Property

        Public ReadOnly Property S135_c2Column() As DataColumn
            Get
                Return Me.dcS135_c2
            End Get
        End Property

        Public ReadOnly Property S135_c3_ComLegColumn() As DataColumn
            Get
                Return Me.dcS135_c3_ComLeg
            End Get
        End Property

        Public ReadOnly Property S135_c3_ProLegColumn() As DataColumn
            Get
                Return Me.dcS135_c3_ProLeg
            End Get
        End Property

        Public ReadOnly Property S135_c3_IndLegColumn() As DataColumn
            Get
                Return Me.dcS135_c3_IndLeg
            End Get
        End Property

        Public ReadOnly Property S135_c4Column() As DataColumn
            Get
                Return Me.dcS135_c4
            End Get
        End Property

        Public ReadOnly Property S135_c5Column() As DataColumn
            Get
                Return Me.dcS135_c5
            End Get
        End Property

        Public ReadOnly Property S135_c6Column() As DataColumn
            Get
                Return Me.dcS135_c6
            End Get
        End Property

        Public ReadOnly Property S135_c7_ComLegColumn() As DataColumn
            Get
                Return Me.dcS135_c7_ComLeg
            End Get
        End Property

        Public ReadOnly Property S135_c7_ProLegColumn() As DataColumn
            Get
                Return Me.dcS135_c7_ProLeg
            End Get
        End Property

        Public ReadOnly Property S135_c7_IndLegColumn() As DataColumn
            Get
                Return Me.dcS135_c7_IndLeg
            End Get
        End Property

        Public ReadOnly Property S135_c8Column() As DataColumn
            Get
                Return Me.dcS135_c8
            End Get
        End Property

        Public ReadOnly Property S135_c9Column() As DataColumn
            Get
                Return Me.dcS135_c9
            End Get
        End Property

        Public ReadOnly Property S136Column() As DataColumn
            Get
                Return Me.dcS136
            End Get
        End Property

        ''' <summary>
        ''' Every S401 field describes a single entry. There is one set of these columns per row, so
        ''' a second entry needs a second row under a different key.
        ''' </summary>
        Public ReadOnly Property S401CodAiutoColumn() As DataColumn
            Get
                Return Me.dcS401CodAiuto
            End Get
        End Property

        Public ReadOnly Property S401QuadroColumn() As DataColumn
            Get
                Return Me.dcS401Quadro
            End Get
        End Property

        Public ReadOnly Property S401TipoNormaColumn() As DataColumn
            Get
                Return Me.dcS401TipoNorma
            End Get
        End Property

        Public ReadOnly Property S401AnnoColumn() As DataColumn
            Get
                Return Me.dcS401Anno
            End Get
        End Property

        Public ReadOnly Property S401NumeroColumn() As DataColumn
            Get
                Return Me.dcS401Numero
            End Get
        End Property

        Public ReadOnly Property S401ArticoloColumn() As DataColumn
            Get
                Return Me.dcS401Articolo
            End Get
        End Property

        Public ReadOnly Property S401EstensioneColumn() As DataColumn
            Get
                Return Me.dcS401Estensione
            End Get
        End Property

        Public ReadOnly Property S401Comma_NumColumn() As DataColumn
            Get
                Return Me.dcS401Comma_Num
            End Get
        End Property

        Public ReadOnly Property S401Comma_EstColumn() As DataColumn
            Get
                Return Me.dcS401Comma_Est
            End Get
        End Property

        Public ReadOnly Property S401Comma_LetColumn() As DataColumn
            Get
                Return Me.dcS401Comma_Let
            End Get
        End Property

        Public ReadOnly Property S401CodCarColumn() As DataColumn
            Get
                Return Me.dcS401CodCar
            End Get
        End Property

        Public ReadOnly Property S401CodForGiuColumn() As DataColumn
            Get
                Return Me.dcS401CodForGiu
            End Get
        End Property

        Public ReadOnly Property S401DimImpresaColumn() As DataColumn
            Get
                Return Me.dcS401DimImpresa
            End Get
        End Property

        Public ReadOnly Property S401CodAttColumn() As DataColumn
            Get
                Return Me.dcS401CodAtt
            End Get
        End Property

        Public ReadOnly Property S401SettoreColumn() As DataColumn
            Get
                Return Me.dcS401Settore
            End Get
        End Property

        Public ReadOnly Property S401TipoSIEGColumn() As DataColumn
            Get
                Return Me.dcS401TipoSIEG
            End Get
        End Property

        Public ReadOnly Property S401ImportoColumn() As DataColumn
            Get
                Return Me.dcS401Importo
            End Get
        End Property

        Public ReadOnly Property S401DataIniColumn() As DataColumn
            Get
                Return Me.dcS401DataIni
            End Get
        End Property

        Public ReadOnly Property S401DataFinColumn() As DataColumn
            Get
                Return Me.dcS401DataFin
            End Get
        End Property

        Public ReadOnly Property S401CodRegProgColumn() As DataColumn
            Get
                Return Me.dcS401CodRegProg
            End Get
        End Property

        Public ReadOnly Property S401CodComColumn() As DataColumn
            Get
                Return Me.dcS401CodCom
            End Get
        End Property

        Public ReadOnly Property S401ObbiettivoColumn() As DataColumn
            Get
                Return Me.dcS401Obbiettivo
            End Get
        End Property

        Public ReadOnly Property S401TipologiaCostiColumn() As DataColumn
            Get
                Return Me.dcS401TipologiaCosti
            End Get
        End Property

        Public ReadOnly Property S401CostiAgevColumn() As DataColumn
            Get
                Return Me.dcS401CostiAgev
            End Get
        End Property

        Public ReadOnly Property S401IntAiutoColumn() As DataColumn
            Get
                Return Me.dcS401IntAiuto
            End Get
        End Property

        Public ReadOnly Property S401ImpAiutoSpetColumn() As DataColumn
            Get
                Return Me.dcS401ImpAiutoSpet
            End Get
        End Property

        Public ReadOnly Property S402Ass_ImprUnicaColumn() As DataColumn
            Get
                Return Me.dcS402Ass_ImprUnica
            End Get
        End Property

        ''' <summary>
        ''' The six ParIva columns are fixed slots rather than a list. A seventh value has no column
        ''' to go in.
        ''' </summary>
        Public ReadOnly Property S402ParIva1Column() As DataColumn
            Get
                Return Me.dcS402ParIva1
            End Get
        End Property

        Public ReadOnly Property S402ParIva2Column() As DataColumn
            Get
                Return Me.dcS402ParIva2
            End Get
        End Property

        Public ReadOnly Property S402ParIva3Column() As DataColumn
            Get
                Return Me.dcS402ParIva3
            End Get
        End Property

        Public ReadOnly Property S402ParIva4Column() As DataColumn
            Get
                Return Me.dcS402ParIva4
            End Get
        End Property

        Public ReadOnly Property S402ParIva5Column() As DataColumn
            Get
                Return Me.dcS402ParIva5
            End Get
        End Property

        Public ReadOnly Property S402ParIva6Column() As DataColumn
            Get
                Return Me.dcS402ParIva6
            End Get
        End Property

        Public ReadOnly Property S410CodiceColumn() As DataColumn
            Get
                Return Me.dcS410Codice
            End Get
        End Property

        Public ReadOnly Property S410ImportoColumn() As DataColumn
            Get
                Return Me.dcS410Importo
            End Get
        End Property

        Public ReadOnly Property S411c1Column() As DataColumn
            Get
                Return Me.dcS411c1
            End Get
        End Property

        Public ReadOnly Property S411c2Column() As DataColumn
            Get
                Return Me.dcS411c2
            End Get
        End Property

        Public ReadOnly Property S411c3Column() As DataColumn
            Get
                Return Me.dcS411c3
            End Get
        End Property

        Public ReadOnly Property S411Column() As DataColumn
            Get
                Return Me.dcS411
            End Get
        End Property

        Public ReadOnly Property S490Column() As DataColumn
            Get
                Return Me.dcS490
            End Get
        End Property

        Public ReadOnly Property S493c1Column() As DataColumn
            Get
                Return Me.dcS493c1
            End Get
        End Property

        Public ReadOnly Property S493c2Column() As DataColumn
            Get
                Return Me.dcS493c2
            End Get
        End Property

        Public ReadOnly Property S493c3Column() As DataColumn
            Get
                Return Me.dcS493c3
            End Get
        End Property

        ''' <summary>
        ''' Lines S530, S531 and S532 repeat the same seven fields. Keep the three blocks aligned.
        ''' </summary>
        Public ReadOnly Property S530BeniColumn() As DataColumn
            Get
                Return Me.dcS530Beni
            End Get
        End Property

        Public ReadOnly Property S530PersonaleColumn() As DataColumn
            Get
                Return Me.dcS530Personale
            End Get
        End Property

        Public ReadOnly Property S530AmmortamentiColumn() As DataColumn
            Get
                Return Me.dcS530Ammortamenti
            End Get
        End Property

        Public ReadOnly Property S530AltriCostiColumn() As DataColumn
            Get
                Return Me.dcS530AltriCosti
            End Get
        End Property

        Public ReadOnly Property S530CostiExtraColumn() As DataColumn
            Get
                Return Me.dcS530CostiExtra
            End Get
        End Property

        Public ReadOnly Property S530CodFisFornColumn() As DataColumn
            Get
                Return Me.dcS530CodFisForn
            End Get
        End Property

        Public ReadOnly Property S530Comma10bColumn() As DataColumn
            Get
                Return Me.dcS530Comma10b
            End Get
        End Property

        Public ReadOnly Property S531BeniColumn() As DataColumn
            Get
                Return Me.dcS531Beni
            End Get
        End Property

        Public ReadOnly Property S531PersonaleColumn() As DataColumn
            Get
                Return Me.dcS531Personale
            End Get
        End Property

        Public ReadOnly Property S531AmmortamentiColumn() As DataColumn
            Get
                Return Me.dcS531Ammortamenti
            End Get
        End Property

        Public ReadOnly Property S531AltriCostiColumn() As DataColumn
            Get
                Return Me.dcS531AltriCosti
            End Get
        End Property

        Public ReadOnly Property S531CostiExtraColumn() As DataColumn
            Get
                Return Me.dcS531CostiExtra
            End Get
        End Property

        Public ReadOnly Property S531CodFisFornColumn() As DataColumn
            Get
                Return Me.dcS531CodFisForn
            End Get
        End Property

        Public ReadOnly Property S531Comma10bColumn() As DataColumn
            Get
                Return Me.dcS531Comma10b
            End Get
        End Property

        Public ReadOnly Property S532BeniColumn() As DataColumn
            Get
                Return Me.dcS532Beni
            End Get
        End Property

        Public ReadOnly Property S532PersonaleColumn() As DataColumn
            Get
                Return Me.dcS532Personale
            End Get
        End Property

        Public ReadOnly Property S532AmmortamentiColumn() As DataColumn
            Get
                Return Me.dcS532Ammortamenti
            End Get
        End Property

        Public ReadOnly Property S532AltriCostiColumn() As DataColumn
            Get
                Return Me.dcS532AltriCosti
            End Get
        End Property

        Public ReadOnly Property S532CostiExtraColumn() As DataColumn
            Get
                Return Me.dcS532CostiExtra
            End Get
        End Property

        Public ReadOnly Property S532CodFisFornColumn() As DataColumn
            Get
                Return Me.dcS532CodFisForn
            End Get
        End Property

        Public ReadOnly Property S532Comma10bColumn() As DataColumn
            Get
                Return Me.dcS532Comma10b
            End Get
        End Property

        ''' <summary>
        ''' S491 and S492 share the same three fields, in the same order.
        ''' </summary>
        Public ReadOnly Property S491CodZESColumn() As DataColumn
            Get
                Return Me.dcS491CodZES
            End Get
        End Property

        Public ReadOnly Property S491PerImpColumn() As DataColumn
            Get
                Return Me.dcS491PerImp
            End Get
        End Property

        Public ReadOnly Property S491RedditoColumn() As DataColumn
            Get
                Return Me.dcS491Reddito
            End Get
        End Property

        Public ReadOnly Property S492CodZESColumn() As DataColumn
            Get
                Return Me.dcS492CodZES
            End Get
        End Property

        Public ReadOnly Property S492PerImpColumn() As DataColumn
            Get
                Return Me.dcS492PerImp
            End Get
        End Property

        Public ReadOnly Property S492RedditoColumn() As DataColumn
            Get
                Return Me.dcS492Reddito
            End Get
        End Property

        Public ReadOnly Property S44DedAceCredDaRestColumn() As DataColumn
            Get
                Return Me.dcS44DedAceCredDaRest
            End Get
        End Property

        Public ReadOnly Property S45RecACEInnColumn() As DataColumn
            Get
                Return Me.dcS45RecACEInn
            End Get
        End Property

        Public ReadOnly Property S45ParIvaColumn() As DataColumn
            Get
                Return Me.dcS45ParIva
            End Get
        End Property

        ''' <summary>
        ''' Sys_ProcessId and Sys_UserNumber belong to the five-value key that FindByKey searches
        ''' on. Rows with the same three Chiave codes can therefore coexist when their process or
        ''' user numbers differ.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_ProcessIdColumn() As DataColumn
            Get
                Return Me.dcSys_ProcessId
            End Get
        End Property

        Public ReadOnly Property Sys_UserNumberColumn() As DataColumn
            Get
                Return Me.dcSys_UserNumber
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count also counts rows marked Deleted that have not yet been accepted. Reading a
        ''' field of such a row throws DeletedRowInaccessibleException.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count - 1 throws IndexOutOfRangeException. The cast always
        ''' succeeds because NewRowFromBuilder creates every row in this table as _750_184Row.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_184Row
            Get
                Return CType(Me.Rows(index), _750_184Row)
            End Get
        End Property

        Public Overloads Overrides Function Clone() As DataTable
            ' MyBase.Clone copies the schema only and brings no rows across.
            Dim dt As _750_184DataTable = CType(MyBase.Clone(), _750_184DataTable)
            ' InitVars runs on the copy so that bridator column properties refer to the copy's own
            ' columns. Without it, code using the clone would keep reaching the columns of this
            ' table.
            dt.InitVars()
            Return dt
        End Function

        Public Function New_750_184Row() As _750_184Row
            ' The new row is detached. It has the table's schema but is not in Rows until
            ' Add_750_184Row is called, and until then Count, Item and FindByKey do not see it.
            Return CType(Me.NewRow, _750_184Row)
        End Function

        Public Sub Remove_750_184Row(ByVal row As _750_184Row)
            ' Rows.Remove takes the row out of the collection at once rather than marking it
            ' Deleted. A data adapter update therefore sends no delete for it. The row must belong
            ' to this table.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_184Row(ByVal row As _750_184Row)
            ' The row must come from New_750_184Row on this same table and must not already be
            ' attached. Otherwise Rows.Add throws ArgumentException. A key that repeats an
            ' existing row's five key values throws ConstraintException while constraints are
            ' enforced.
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' DataTable does not itself implement IEnumerable. Implementing it here is what lets For
        ''' Each run directly over the table.
        ''' </summary>
        Public Overloads Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            ' Items come back typed as Object and hold _750_184Row instances, including rows
            ' marked Deleted. Adding or removing rows during the loop throws
            ' InvalidOperationException.
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' DataTable.NewRow calls this to build each row. Returning the typed row here is what
            ' makes the casts in New_750_184Row and Item valid. With the base row type those casts
            ' would throw InvalidCastException.
            Return New _750_184Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' Must name the same type that NewRowFromBuilder creates. DataTable uses it when it
            ' builds row arrays, for example in Select.
            Return GetType(_750_184Row)
        End Function

        ''' <summary>
        ''' Rows.Find needs a primary key on the table made of exactly five columns, in the order
        ''' ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber. With no primary key
        ''' it throws MissingPrimaryKeyException, and a different number of key columns causes an
        ''' ArgumentException. When no row matches, the result is Nothing, so callers must test for
        ''' it before using the row.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_184Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}), _750_184Row)
        End Function

    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _750_184Row
        Inherits DataRowBase

        ''' <summary>
        ''' The constructor is Friend and takes a DataRowBuilder, so rows are made only through the
        ''' table's NewRow path. Because the row class is marked DebuggerStepThrough, stepping into
        ''' bridator accessors during debugging steps over them.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is already set by the builder at this point. This holds even for a row that
            ' is still detached, so the cast cannot see Nothing.
            Me.dt750_184 = CType(Me.Table, _750_184DataTable)
        End Sub

        ''' <summary>
        ''' Every field accessor follows the same pattern. It reads the current value with
        ''' MyBase.Item and passes it, together with the column name, to the base class helper, so
        ''' the getting and setting rules live in DataRowBase and not here.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_184.FLAGColumn), Me.dt750_184.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(MyBase.Item(Me.dt750_184.FLAGColumn), value, Me.dt750_184.FLAGColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadre, ChiaveCustom and ChiaveMov are the first three key values used by
        ''' FindByKey. Changing one on a row already in the table moves it to a different key, and a
        ''' value that matches another row's full key throws ConstraintException while constraints
        ''' are enforced.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_184.ChiavePadreColumn), Me.dt750_184.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(MyBase.Item(Me.dt750_184.ChiavePadreColumn), value, Me.dt750_184.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_184.ChiaveCustomColumn), Me.dt750_184.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(MyBase.Item(Me.dt750_184.ChiaveCustomColumn), value, Me.dt750_184.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_184.ChiaveMovColumn), Me.dt750_184.ChiaveMovColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(MyBase.Item(Me.dt750_184.ChiaveMovColumn), value, Me.dt750_184.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property S1QuaRif() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_184.S1QuaRifColumn), Me.dt750_184.S1QuaRifColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(MyBase.Item(Me.dt750_184.S1QuaRifColumn), value, Me.dt750_184.S1QuaRifColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The plain getter is the same read as the overload below with bolNegative set to False.
        ''' </summary>
        Public Property S2c1() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c1Column), Me.dt750_184.S2c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(MyBase.Item(Me.dt750_184.S2c1Column), value, Me.dt750_184.S2c1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column and helper as the S2c1 property above. The only difference is that the
        ''' caller chooses the bolNegative flag passed to GetFieldlong.
        ''' </summary>
        Public ReadOnly Property S2c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c1Column), Me.dt750_184.S2c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S2c2() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c2Column), Me.dt750_184.S2c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(MyBase.Item(Me.dt750_184.S2c2Column), value, Me.dt750_184.S2c2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Overload of S2c2 that passes the caller's bolNegative flag. The plain getter always
        ''' passes False.
        ''' </summary>
        Public ReadOnly Property S2c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c2Column), Me.dt750_184.S2c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S2c3() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c3Column), Me.dt750_184.S2c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(MyBase.Item(Me.dt750_184.S2c3Column), value, Me.dt750_184.S2c3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Overload of S2c3 that passes the caller's bolNegative flag. The plain getter always
        ''' passes False.
        ''' </summary>
        Public ReadOnly Property S2c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c3Column), Me.dt750_184.S2c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S2c4() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_184.S2c4Column), Me.dt750_184.S2c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(MyBase.Item(Me.dt750_184.S2c4Column), value, Me.dt750_184.S2c4Column.ColumnName)
            End Set
        End Property

    End Class

End Class
