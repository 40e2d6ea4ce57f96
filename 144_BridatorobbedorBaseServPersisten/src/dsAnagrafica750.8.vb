Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsAnagrafica750
    Inherits DataSetBase

    Partial Public Class _750_088DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

#Region "Colonne della Tabella"
        ''' <summary>
        ''' Each accessor here is read-only and returns a DataColumn, not a cell value. Pass it to a
        ''' DataRow indexer, as in row(table.GestF24Column), to read or write that cell. Indexing by
        ''' the column object skips the lookup by name and keeps working if the column's name
        ''' changes. With no setter, the property itself cannot be used to swap in another column.
        ''' </summary>
        Public ReadOnly Property GestF24Column() As DataColumn
            Get
                Return Me.dcGestF24
            End Get
        End Property

        Public ReadOnly Property DaCalcolareColumn() As DataColumn
            Get
                Return Me.dcDaCalcolare
            End Get
        End Property

        ''' <summary>
        ''' The NumS_ and NumIns_ columns hold counts of filled-in schedules. A second group of
        ''' counters sits near the end of this region, so any change to how counters are handled has
        ''' to cover both places.
        ''' </summary>
        Public ReadOnly Property NumS_F_CFCColumn() As DataColumn
            Get
                Return Me.dcNumS_F_CFC
            End Get
        End Property

        Public ReadOnly Property NumS_G_CFCColumn() As DataColumn
            Get
                Return Me.dcNumS_G_CFC
            End Get
        End Property

        Public ReadOnly Property NumIns_TerColumn() As DataColumn
            Get
                Return Me.dcNumIns_Ter
            End Get
        End Property

        Public ReadOnly Property NumIns_FabColumn() As DataColumn
            Get
                Return Me.dcNumIns_Fab
            End Get
        End Property

        Public ReadOnly Property NumIns_RO_IColumn() As DataColumn
            Get
                Return Me.dcNumIns_RO_I
            End Get
        End Property

        Public ReadOnly Property NumIns_RO_IIColumn() As DataColumn
            Get
                Return Me.dcNumIns_RO_II
            End Get
        End Property

        Public ReadOnly Property NumIns_RPColumn() As DataColumn
            Get
                Return Me.dcNumIns_RP
            End Get
        End Property

        Public ReadOnly Property NumIns_RV_IColumn() As DataColumn
            Get
                Return Me.dcNumIns_RV_I
            End Get
        End Property

        Public ReadOnly Property NumIns_RWColumn() As DataColumn
            Get
                Return Me.dcNumIns_RW
            End Get
        End Property

        ''' <summary>
        ''' DicErrRedditi and DicErrStudi are distinct from the DichStudi columns near the end of
        ''' the region, which use a different prefix.
        ''' </summary>
        Public ReadOnly Property DicErrRedditiColumn() As DataColumn
            Get
                Return Me.dcDicErrRedditi
            End Get
        End Property

        Public ReadOnly Property DicErrStudiColumn() As DataColumn
            Get
                Return Me.dcDicErrStudi
            End Get
        End Property

        ''' <summary>
        ''' Each change date is stored with bridator time in a separate column, as DatVar and OraVar
        ''' pairs. Read and write both together, so that a row never carries the date of one change
        ''' with the time of another.
        ''' </summary>
        Public ReadOnly Property DatVarRERFRGColumn() As DataColumn
            Get
                Return Me.dcDatVarRERFRG
            End Get
        End Property

        Public ReadOnly Property OraVarRERFRGColumn() As DataColumn
            Get
                Return Me.dcOraVarRERFRG
            End Get
        End Property

        Public ReadOnly Property DatVarGerColumn() As DataColumn
            Get
                Return Me.dcDatVarGer
            End Get
        End Property

        Public ReadOnly Property OraVarGerColumn() As DataColumn
            Get
                Return Me.dcOraVarGer
            End Get
        End Property

        Public ReadOnly Property LasStaUniColumn() As DataColumn
            Get
                Return Me.dcLasStaUni
            End Get
        End Property

        Public ReadOnly Property Ricalcola750Column() As DataColumn
            Get
                Return Me.dcRicalcola750
            End Get
        End Property

        ''' <summary>
        ''' Forzatura_Irap and SituazPart_IRAP open the IRAP options, which continue through the
        ''' Num_Irap counters.
        ''' </summary>
        Public ReadOnly Property Forzatura_IrapColumn() As DataColumn
            Get
                Return Me.dcForzatura_Irap
            End Get
        End Property

        Public ReadOnly Property SituazPart_IRAPColumn() As DataColumn
            Get
                Return Me.dcSituazPart_IRAP
            End Get
        End Property

        Public ReadOnly Property CompIP_FColumn() As DataColumn
            Get
                Return Me.dcCompIP_F
            End Get
        End Property

        Public ReadOnly Property CompIR_FColumn() As DataColumn
            Get
                Return Me.dcCompIR_F
            End Get
        End Property

        Public ReadOnly Property CompIS_FColumn() As DataColumn
            Get
                Return Me.dcCompIS_F
            End Get
        End Property

        ''' <summary>
        ''' The Base, IP, IR and IS suffixes here match those of the CompIP_F, CompIR_F and CompIS_F
        ''' columns above. Each suffix is bridator own column.
        ''' </summary>
        Public ReadOnly Property LasIrapBaseColumn() As DataColumn
            Get
                Return Me.dcLasIrapBase
            End Get
        End Property

        Public ReadOnly Property LasIrapIPColumn() As DataColumn
            Get
                Return Me.dcLasIrapIP
            End Get
        End Property

        Public ReadOnly Property LasIrapIRColumn() As DataColumn
            Get
                Return Me.dcLasIrapIR
            End Get
        End Property

        Public ReadOnly Property LasIrapISColumn() As DataColumn
            Get
                Return Me.dcLasIrapIS
            End Get
        End Property

        ''' <summary>
        ''' Num_Irap, Num_Irap_SezV, Num_IrapIR and Num_IrapIS are four separate counters. There is
        ''' no IP counter here, unlike the LasIrap and CompI*_F sets above.
        ''' </summary>
        Public ReadOnly Property Num_IrapColumn() As DataColumn
            Get
                Return Me.dcNum_Irap
            End Get
        End Property


        Public ReadOnly Property Num_Irap_SezVColumn() As DataColumn
            Get
                Return Me.dcNum_Irap_SezV
            End Get
        End Property


        Public ReadOnly Property Num_IrapIRColumn() As DataColumn
            Get
                Return Me.dcNum_IrapIR
            End Get
        End Property


        Public ReadOnly Property Num_IrapISColumn() As DataColumn
            Get
                Return Me.dcNum_IrapIS
            End Get
        End Property


        Public ReadOnly Property BlackOutColumn() As DataColumn
            Get
                Return Me.dcBlackOut
            End Get
        End Property


        ''' <summary>
        ''' DatVarF24 and OraVarF24 are a separate pair from Var_DataF24 and Var_OraF24 further
        ''' down. A write meant for one pair leaves the other untouched.
        ''' </summary>
        Public ReadOnly Property DatVarF24Column() As DataColumn
            Get
                Return Me.dcDatVarF24
            End Get
        End Property


        Public ReadOnly Property OraVarF24Column() As DataColumn
            Get
                Return Me.dcOraVarF24
            End Get
        End Property


        ''' <summary>
        ''' Each checklist item has three columns, Yes, No and UnNec, one per state. Nothing in
        ''' these accessors ties the three together, so any rule that only one state is set has to
        ''' be kept by the code that writes them.
        ''' </summary>
        Public ReadOnly Property ChkLst_LettYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_DocYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_DocYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_DocNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_DocNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_DocUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_DocUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_ConvYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_ConvYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_ConvNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_ConvNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_ConvUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_ConvUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_AnagYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_AnagYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_AnagNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_AnagNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_AnagUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_AnagUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_RappYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_RappYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_RappNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_RappNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_RappUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_RappUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_AmmYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_AmmYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_AmmNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_AmmNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_AmmUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_AmmUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_SociYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_SociYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_SociNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_SociNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_SociUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_SociUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_PartYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_PartYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_PartNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_PartNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_PartUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_PartUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraDaF24YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraDaF24Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraDaF24NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraDaF24No
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraDaF24UnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraDaF24UnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_GetImmoYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_GetImmoYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_GetImmoNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_GetImmoNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_GetImmoUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_GetImmoUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraIvaYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraIvaYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraIvaNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraIvaNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraIvaUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraIvaUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraImpYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraImpYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraImpNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraImpNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraImpUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraImpUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraBilYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraBilYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraBilNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraBilNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraBilUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraBilUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraContYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraContYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraContNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraContNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraContUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraContUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_PagheYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_PagheYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_PagheNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_PagheNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_PagheUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_PagheUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_QuaRFRGYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_QuaRFRGYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_QuaRFRGNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_QuaRFRGNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_QuaRFRGUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_QuaRFRGUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_ISAYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_ISAYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_ISANoColumn() As DataColumn
            Get
                Return Me.dcChkLst_ISANo
            End Get
        End Property


        Public ReadOnly Property ChkLst_ISAUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_ISAUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_AnomYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_AnomYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_AnomNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_AnomNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_AnomUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_AnomUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_CompYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_CompYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_CompNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_CompNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_CompUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_CompUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraInF24YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraInF24Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraInF24NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraInF24No
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraInF24UnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraInF24UnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_QuaVerYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_QuaVerYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_QuaVerNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_QuaVerNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_QuaVerUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_QuaVerUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraRH740YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraRH740Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraRH740NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraRH740No
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraRH740UnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraRH740UnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_StRipUtYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_StRipUtYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_StRipUtNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_StRipUtNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_StRipUtUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_StRipUtUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_ImpTelYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpTelYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_ImpTelNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpTelNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_ImpTelUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpTelUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_ImpTel_IYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpTel_IYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_ImpTel_INoColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpTel_INo
            End Get
        End Property


        Public ReadOnly Property ChkLst_ImpTel_IUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpTel_IUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettSalYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettSalYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettSalNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettSalNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettSalUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettSalUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettAccYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettAccYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettAccNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettAccNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettAccUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettAccUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_AbLasYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_AbLasYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_AbLasNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_AbLasNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_AbLasUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_AbLasUnNec
            End Get
        End Property


        ''' <summary>
        ''' Here the date and time pair comes before bridator checklist triple, unlike the earlier
        ''' checklist items, which have no pair of their own in this run.
        ''' </summary>
        Public ReadOnly Property DatVarFornTmpColumn() As DataColumn
            Get
                Return Me.dcDatVarFornTmp
            End Get
        End Property


        Public ReadOnly Property OraVarFornTmpColumn() As DataColumn
            Get
                Return Me.dcOraVarFornTmp
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornTempYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornTempYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornTempNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornTempNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornTempUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornTempUnNec
            End Get
        End Property


        ''' <summary>
        ''' Like FornTmp above, FTmp_IRP has bridator own date and time pair followed by a Yes, No and
        ''' UnNec triple. The three columns of the triple are independent of the pair.
        ''' </summary>
        Public ReadOnly Property DatVarFTmp_IRPColumn() As DataColumn
            Get
                Return Me.dcDatVarFTmp_IRP
            End Get
        End Property


        Public ReadOnly Property OraVarFTmp_IRPColumn() As DataColumn
            Get
                Return Me.dcOraVarFTmp_IRP
            End Get
        End Property


        Public ReadOnly Property ChkLst_FTmp_IRPYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_FTmp_IRPYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_FTmp_IRPNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_FTmp_IRPNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_FTmp_IRPUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_FTmp_IRPUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornIRAPYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornIRAPYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornIRAPNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornIRAPNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornIRAPUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornIRAPUnNec
            End Get
        End Property


        ''' <summary>
        ''' The ten Altro items break the checklist pattern: each has a Cod and a Dex column plus
        ''' only Yes and No, with no UnNec column. Code that walks every checklist item cannot
        ''' assume three states for these ten.
        ''' </summary>
        Public ReadOnly Property ChkLst_Altro01CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro01Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro01DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro01Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro01YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro01Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro01NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro01No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro02CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro02Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro02DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro02Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro02YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro02Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro02NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro02No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro03CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro03Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro03DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro03Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro03YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro03Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro03NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro03No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro04CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro04Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro04DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro04Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro04YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro04Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro04NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro04No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro05CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro05Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro05DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro05Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro05YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro05Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro05NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro05No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro06CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro06Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro06DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro06Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro06YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro06Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro06NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro06No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro07CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro07Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro07DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro07Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro07YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro07Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro07NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro07No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro08CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro08Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro08DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro08Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro08YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro08Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro08NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro08No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro09CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro09Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro09DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro09Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro09YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro09Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro09NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro09No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro10CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro10Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro10DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro10Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro10YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro10Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro10NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro10No
            End Get
        End Property


        Public ReadOnly Property ProvConvColumn() As DataColumn
            Get
                Return Me.dcProvConv
            End Get
        End Property


        ''' <summary>
        ''' Another date and time pair, kept in two columns like the others, for the Conv item whose
        ''' checklist triple is further up.
        ''' </summary>
        Public ReadOnly Property DatVarConvColumn() As DataColumn
            Get
                Return Me.dcDatVarConv
            End Get
        End Property


        Public ReadOnly Property OraVarConvColumn() As DataColumn
            Get
                Return Me.dcOraVarConv
            End Get
        End Property


        Public ReadOnly Property DatVarOmnColumn() As DataColumn
            Get
                Return Me.dcDatVarOmn
            End Get
        End Property


        Public ReadOnly Property OraVarOmnColumn() As DataColumn
            Get
                Return Me.dcOraVarOmn
            End Get
        End Property


        ''' <summary>
        ''' Var_DataF24 and Var_OraF24 are columns of their own, distinct from DatVarF24 and
        ''' OraVarF24 above despite the near-identical names. Pick the column by the exact property,
        ''' not by the meaning the name suggests.
        ''' </summary>
        Public ReadOnly Property Var_DataF24Column() As DataColumn
            Get
                Return Me.dcVar_DataF24
            End Get
        End Property


        Public ReadOnly Property Var_OraF24Column() As DataColumn
            Get
                Return Me.dcVar_OraF24
            End Get
        End Property


        ''' <summary>
        ''' NoTrasfDaF24 and TrasfDaF24Avvenuto are independent columns. Nothing here links them, so
        ''' a row can carry any combination of the two, and code that sets one has to decide what to
        ''' do with the other.
        ''' </summary>
        Public ReadOnly Property NoTrasfDaF24Column() As DataColumn
            Get
                Return Me.dcNoTrasfDaF24
            End Get
        End Property


        Public ReadOnly Property TrasfDaF24AvvenutoColumn() As DataColumn
            Get
                Return Me.dcTrasfDaF24Avvenuto
            End Get
        End Property


        ''' <summary>
        ''' The date and time pairs from here to OraVarTraRH740 use two naming styles, DatVar/OraVar
        ''' and Var_Data/Var_Ora. Each pair is still two independent columns.
        ''' </summary>
        Public ReadOnly Property DatVarTraIvaColumn() As DataColumn
            Get
                Return Me.dcDatVarTraIva
            End Get
        End Property


        Public ReadOnly Property OraVarTraIvaColumn() As DataColumn
            Get
                Return Me.dcOraVarTraIva
            End Get
        End Property


        Public ReadOnly Property Var_DataImpColumn() As DataColumn
            Get
                Return Me.dcVar_DataImp
            End Get
        End Property


        Public ReadOnly Property Var_OraImpColumn() As DataColumn
            Get
                Return Me.dcVar_OraImp
            End Get
        End Property


        Public ReadOnly Property Var_DataBilColumn() As DataColumn
            Get
                Return Me.dcVar_DataBil
            End Get
        End Property


        Public ReadOnly Property Var_OraBilColumn() As DataColumn
            Get
                Return Me.dcVar_OraBil
            End Get
        End Property


        Public ReadOnly Property Var_DataContabColumn() As DataColumn
            Get
                Return Me.dcVar_DataContab
            End Get
        End Property


        Public ReadOnly Property Var_OraContabColumn() As DataColumn
            Get
                Return Me.dcVar_OraContab
            End Get
        End Property


        Public ReadOnly Property DatVarPagheColumn() As DataColumn
            Get
                Return Me.dcDatVarPaghe
            End Get
        End Property


        Public ReadOnly Property OraVarPagheColumn() As DataColumn
            Get
                Return Me.dcOraVarPaghe
            End Get
        End Property


        Public ReadOnly Property DatVarTraRH740Column() As DataColumn
            Get
                Return Me.dcDatVarTraRH740
            End Get
        End Property


        Public ReadOnly Property OraVarTraRH740Column() As DataColumn
            Get
                Return Me.dcOraVarTraRH740
            End Get
        End Property


        ''' <summary>
        ''' The period bounds are two separate columns. No order between PeriodoUtDal and
        ''' PeriodoUtAl is enforced here, so code that reads them as a range has to handle a start
        ''' later than the end.
        ''' </summary>
        Public ReadOnly Property PeriodoUtDalColumn() As DataColumn
            Get
                Return Me.dcPeriodoUtDal
            End Get
        End Property


        Public ReadOnly Property PeriodoUtAlColumn() As DataColumn
            Get
                Return Me.dcPeriodoUtAl
            End Get
        End Property


        Public ReadOnly Property ConsideraVersatoColumn() As DataColumn
            Get
                Return Me.dcConsideraVersato
            End Get
        End Property


        ''' <summary>
        ''' AssenzaStudiCompF and AssenzaStudiCompG are two columns, mirroring the F and G split of
        ''' NumS_F_CFC and NumS_G_CFC.
        ''' </summary>
        Public ReadOnly Property AssenzaStudiCompFColumn() As DataColumn
            Get
                Return Me.dcAssenzaStudiCompF
            End Get
        End Property


        Public ReadOnly Property AssenzaStudiCompGColumn() As DataColumn
            Get
                Return Me.dcAssenzaStudiCompG
            End Get
        End Property


        ''' <summary>
        ''' InvioAltreCom and RicezAltreCom are independent columns, so each can be set without the
        ''' other.
        ''' </summary>
        Public ReadOnly Property InvioAltreComColumn() As DataColumn
            Get
                Return Me.dcInvioAltreCom
            End Get
        End Property


        Public ReadOnly Property RicezAltreComColumn() As DataColumn
            Get
                Return Me.dcRicezAltreCom
            End Get
        End Property


        ''' <summary>
        ''' ChkLst_TraImpCalc is a single column despite bridator ChkLst_ prefix. It has no Yes, No or
        ''' UnNec siblings, so name-based grouping of checklist columns has to leave it out.
        ''' </summary>
        Public ReadOnly Property ChkLst_TraImpCalcColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraImpCalc
            End Get
        End Property


        ''' <summary>
        ''' Intermediary details come in two parallel sets of five columns: this plain set, and the
        ''' _IRAP set below with the same five field names. Code written for one set maps field by
        ''' field onto the other.
        ''' </summary>
        Public ReadOnly Property CodFisIntColumn() As DataColumn
            Get
                Return Me.dcCodFisInt
            End Get
        End Property


        Public ReadOnly Property CognomeIntColumn() As DataColumn
            Get
                Return Me.dcCognomeInt
            End Get
        End Property


        Public ReadOnly Property NomeIntColumn() As DataColumn
            Get
                Return Me.dcNomeInt
            End Get
        End Property


        Public ReadOnly Property FirmaIntColumn() As DataColumn
            Get
                Return Me.dcFirmaInt
            End Get
        End Property


        Public ReadOnly Property TitoloIntColumn() As DataColumn
            Get
                Return Me.dcTitoloInt
            End Get
        End Property


        ''' <summary>
        ''' The IRAP counterpart of the five intermediary columns above. The two sets are separate
        ''' columns, so filling one never fills the other.
        ''' </summary>
        Public ReadOnly Property CodFisInt_IRAPColumn() As DataColumn
            Get
                Return Me.dcCodFisInt_IRAP
            End Get
        End Property


        Public ReadOnly Property CognomeInt_IRAPColumn() As DataColumn
            Get
                Return Me.dcCognomeInt_IRAP
            End Get
        End Property


        Public ReadOnly Property NomeInt_IRAPColumn() As DataColumn
            Get
                Return Me.dcNomeInt_IRAP
            End Get
        End Property


        Public ReadOnly Property FirmaInt_IRAPColumn() As DataColumn
            Get
                Return Me.dcFirmaInt_IRAP
            End Get
        End Property


        Public ReadOnly Property TitoloInt_IRAPColumn() As DataColumn
            Get
                Return Me.dcTitoloInt_IRAP
            End Get
        End Property


        ''' <summary>
        ''' Second group of schedule counters, apart from the NumS_ and NumIns_ columns near the top
        ''' of the region.
        ''' </summary>
        Public ReadOnly Property NumS_StartUpColumn() As DataColumn
            Get
                Return Me.dcNumS_StartUp
            End Get
        End Property


        Public ReadOnly Property NumS_ZFUColumn() As DataColumn
            Get
                Return Me.dcNumS_ZFU
            End Get
        End Property


        Public ReadOnly Property NumS_ZESColumn() As DataColumn
            Get
                Return Me.dcNumS_ZES
            End Get
        End Property


        Public ReadOnly Property ImpTelemColumn() As DataColumn
            Get
                Return Me.dcImpTelem
            End Get
        End Property


        ''' <summary>
        ''' The three DichStudi columns are independent of each other. Nothing here makes one depend
        ''' on another.
        ''' </summary>
        Public ReadOnly Property DichStudiChiusaColumn() As DataColumn
            Get
                Return Me.dcDichStudiChiusa
            End Get
        End Property


        Public ReadOnly Property DichStudiAnamaliaColumn() As DataColumn
            Get
                Return Me.dcDichStudiAnamalia
            End Get
        End Property


        Public ReadOnly Property DichStudiStampataColumn() As DataColumn
            Get
                Return Me.dcDichStudiStampata
            End Get
        End Property


        Public ReadOnly Property Old_CompTRColumn() As DataColumn
            Get
                Return Me.dcOld_CompTR
            End Get
        End Property


        ''' <summary>
        ''' Calcolo_FRedditi and Calcolo_FIrap are two separate columns. Nothing here links them to
        ''' DaCalcolare or Ricalcola750.
        ''' </summary>
        Public ReadOnly Property Calcolo_FRedditiColumn() As DataColumn
            Get
                Return Me.dcCalcolo_FRedditi
            End Get
        End Property


        Public ReadOnly Property Calcolo_FIrapColumn() As DataColumn
            Get
                Return Me.dcCalcolo_FIrap
            End Get
        End Property


        Public ReadOnly Property NumOPSezIColumn() As DataColumn
            Get
                Return Me.dcNumOPSezI
            End Get
        End Property


        Public ReadOnly Property StaSoloColColumn() As DataColumn
            Get
                Return Me.dcStaSoloCol
            End Get
        End Property


        ''' <summary>
        ''' DicCompilata and DicCompilata_Irap are separate columns, so each return's state is kept
        ''' on bridator own.
        ''' </summary>
        Public ReadOnly Property DicCompilataColumn() As DataColumn
            Get
                Return Me.dcDicCompilata
            End Get
        End Property


        Public ReadOnly Property DicCompilata_IrapColumn() As DataColumn
            Get
                Return Me.dcDicCompilata_Irap
            End Get
        End Property


        Public ReadOnly Property DatPresDichIntRedColumn() As DataColumn
            Get
                Return Me.dcDatPresDichIntRed
            End Get
        End Property


        Public ReadOnly Property StabOrgColumn() As DataColumn
            Get
                Return Me.dcStabOrg
            End Get
        End Property


        Public ReadOnly Property NumModSocAgrColumn() As DataColumn
            Get
                Return Me.dcNumModSocAgr
            End Get
        End Property


        Public ReadOnly Property NumIns_RHColumn() As DataColumn
            Get
                Return Me.dcNumIns_RH
            End Get
        End Property


        Public ReadOnly Property NumIns_RLColumn() As DataColumn
            Get
                Return Me.dcNumIns_RL
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezIColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezI
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezIIColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezII
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezIIIColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezIII
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezIVColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezIV
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezVColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezV
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezVIColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezVI
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezVIIColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezVII
            End Get
        End Property

#End Region

    End Class

End Class
