Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase

        ''' <summary>
        ''' Every property in this table hands back the DataColumn object held in bridator field, never a
        ''' row value. Callers pass that object to a row, as in row(tbl.GestF24Column). This skips
        ''' the by-name lookup that a string index needs. ReadOnly only stops the property from
        ''' being pointed at another column. The returned column's own settings, such as caption,
        ''' default value and bridator ReadOnly flag, can still be changed through the object.
        ''' </summary>
        Public ReadOnly Property GestF24Column() As DataColumn
            Get
                ' The getter returns the field exactly as it is. If the field has not been
                ' assigned for this instance, the property yields Nothing, and indexing a row with
                ' Nothing throws instead of reading a value.
                Return dcGestF24
            End Get
        End Property

        ''' <summary>
        ''' DaCalcolare is bridator own column and is separate from Ricalcola750 further down. Nothing
        ''' here ties the two together.
        ''' </summary>
        Public ReadOnly Property DaCalcolareColumn() As DataColumn
            Get
                Return dcDaCalcolare
            End Get
        End Property

        ''' <summary>
        ''' The count columns start here, under the NumS_ and NumIns_ prefixes. A count cell that
        ''' was never written holds DBNull.Value rather than zero. Check IsNull on the row before
        ''' converting, or the conversion throws.
        ''' </summary>
        Public ReadOnly Property NumS_F_CFCColumn() As DataColumn
            Get
                Return dcNumS_F_CFC
            End Get
        End Property

        Public ReadOnly Property NumS_G_CFCColumn() As DataColumn
            Get
                Return dcNumS_G_CFC
            End Get
        End Property

        ''' <summary>
        ''' The NumIns_ counts run one per section named in the suffix. The RM counts come later in
        ''' the table, beginning with NumIns_RMSezI.
        ''' </summary>
        Public ReadOnly Property NumIns_TerColumn() As DataColumn
            Get
                Return dcNumIns_Ter
            End Get
        End Property

        Public ReadOnly Property NumIns_FabColumn() As DataColumn
            Get
                Return dcNumIns_Fab
            End Get
        End Property

        Public ReadOnly Property NumIns_RO_IColumn() As DataColumn
            Get
                Return dcNumIns_RO_I
            End Get
        End Property

        Public ReadOnly Property NumIns_RO_IIColumn() As DataColumn
            Get
                Return dcNumIns_RO_II
            End Get
        End Property

        Public ReadOnly Property NumIns_RPColumn() As DataColumn
            Get
                Return dcNumIns_RP
            End Get
        End Property

        Public ReadOnly Property NumIns_RV_IColumn() As DataColumn
            Get
                Return dcNumIns_RV_I
            End Get
        End Property

        Public ReadOnly Property NumIns_RWColumn() As DataColumn
            Get
                Return dcNumIns_RW
            End Get
        End Property

        ''' <summary>
        ''' The two DicErr columns are separate, one for Redditi and one for Studi. Clearing one
        ''' does not touch the other.
        ''' </summary>
        Public ReadOnly Property DicErrRedditiColumn() As DataColumn
            Get
                Return dcDicErrRedditi
            End Get
        End Property

        Public ReadOnly Property DicErrStudiColumn() As DataColumn
            Get
                Return dcDicErrStudi
            End Get
        End Property

        ''' <summary>
        ''' A change moment is stored as two columns, a date and a time, and this pair is the first
        ''' of many. Write both columns in the same update. Setting only one leaves a date and a
        ''' time that no longer describe the same moment. The same holds for every DatVar/OraVar
        ''' pair and every Var_Data/Var_Ora pair below.
        ''' </summary>
        Public ReadOnly Property DatVarRERFRGColumn() As DataColumn
            Get
                Return dcDatVarRERFRG
            End Get
        End Property

        Public ReadOnly Property OraVarRERFRGColumn() As DataColumn
            Get
                Return dcOraVarRERFRG
            End Get
        End Property

        Public ReadOnly Property DatVarGerColumn() As DataColumn
            Get
                Return dcDatVarGer
            End Get
        End Property

        Public ReadOnly Property OraVarGerColumn() As DataColumn
            Get
                Return dcOraVarGer
            End Get
        End Property

        Public ReadOnly Property LasStaUniColumn() As DataColumn
            Get
                Return dcLasStaUni
            End Get
        End Property

        Public ReadOnly Property Ricalcola750Column() As DataColumn
            Get
                Return dcRicalcola750
            End Get
        End Property

        ''' <summary>
        ''' The Forzatura_Irap and SituazPart_IRAP columns are exposed like any other column. This
        ''' getter adds no check on the value stored in them.
        ''' </summary>
        Public ReadOnly Property Forzatura_IrapColumn() As DataColumn
            Get
                Return dcForzatura_Irap
            End Get
        End Property

        Public ReadOnly Property SituazPart_IRAPColumn() As DataColumn
            Get
                Return dcSituazPart_IRAP
            End Get
        End Property

        ''' <summary>
        ''' The suffixes IP, IR and IS recur in CompI*_F, LasIrap* and Num_Irap*. The Num_Irap group
        ''' breaks the pattern. It has no IP column and carries Num_Irap and Num_Irap_SezV in bridator
        ''' place. Code that maps one group onto another by suffix must allow for this.
        ''' </summary>
        Public ReadOnly Property CompIP_FColumn() As DataColumn
            Get
                Return dcCompIP_F
            End Get
        End Property

        Public ReadOnly Property CompIR_FColumn() As DataColumn
            Get
                Return dcCompIR_F
            End Get
        End Property

        Public ReadOnly Property CompIS_FColumn() As DataColumn
            Get
                Return dcCompIS_F
            End Get
        End Property

        ''' <summary>
        ''' LasIrapBase is the only column in the LasIrap group without an IP, IR or IS suffix. It
        ''' sits before the three suffixed columns.
        ''' </summary>
        Public ReadOnly Property LasIrapBaseColumn() As DataColumn
            Get
                Return dcLasIrapBase
            End Get
        End Property

        Public ReadOnly Property LasIrapIPColumn() As DataColumn
            Get
                Return dcLasIrapIP
            End Get
        End Property

        Public ReadOnly Property LasIrapIRColumn() As DataColumn
            Get
                Return dcLasIrapIR
            End Get
        End Property

        Public ReadOnly Property LasIrapISColumn() As DataColumn
            Get
                Return dcLasIrapIS
            End Get
        End Property

        Public ReadOnly Property Num_IrapColumn() As DataColumn
            Get
                Return dcNum_Irap
            End Get
        End Property

        ''' <summary>
        ''' Num_Irap_SezV is a column of bridator own, separate from Num_Irap. A value stored in one is
        ''' not part of the other.
        ''' </summary>
        Public ReadOnly Property Num_Irap_SezVColumn() As DataColumn
            Get
                Return dcNum_Irap_SezV
            End Get
        End Property

        Public ReadOnly Property Num_IrapIRColumn() As DataColumn
            Get
                Return dcNum_IrapIR
            End Get
        End Property

        Public ReadOnly Property Num_IrapISColumn() As DataColumn
            Get
                Return dcNum_IrapIS
            End Get
        End Property

        Public ReadOnly Property BlackOutColumn() As DataColumn
            Get
                Return dcBlackOut
            End Get
        End Property

        ''' <summary>
        ''' This F24 date/time pair is separate from the Var_DataF24/Var_OraF24 pair further down.
        ''' Each property returns bridator own field, so neither pair is an alias of the other, and
        ''' writing one pair leaves the other unchanged.
        ''' </summary>
        Public ReadOnly Property DatVarF24Column() As DataColumn
            Get
                Return dcDatVarF24
            End Get
        End Property

        Public ReadOnly Property OraVarF24Column() As DataColumn
            Get
                Return dcOraVarF24
            End Get
        End Property

        ''' <summary>
        ''' The checklist columns start here. Each named step is exposed as three columns, Yes, No
        ''' and UnNec, in that order. No getter reads them or ties them together. Any rule about how
        ''' the three relate for one step has to be kept by the code that writes the row.
        ''' </summary>
        Public ReadOnly Property ChkLst_LettYesColumn() As DataColumn
            Get
                Return dcChkLst_LettYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettNoColumn() As DataColumn
            Get
                Return dcChkLst_LettNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettUnNecColumn() As DataColumn
            Get
                Return dcChkLst_LettUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_DocYesColumn() As DataColumn
            Get
                Return dcChkLst_DocYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_DocNoColumn() As DataColumn
            Get
                Return dcChkLst_DocNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_DocUnNecColumn() As DataColumn
            Get
                Return dcChkLst_DocUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_ConvYesColumn() As DataColumn
            Get
                Return dcChkLst_ConvYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_ConvNoColumn() As DataColumn
            Get
                Return dcChkLst_ConvNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_ConvUnNecColumn() As DataColumn
            Get
                Return dcChkLst_ConvUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnagYesColumn() As DataColumn
            Get
                Return dcChkLst_AnagYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnagNoColumn() As DataColumn
            Get
                Return dcChkLst_AnagNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnagUnNecColumn() As DataColumn
            Get
                Return dcChkLst_AnagUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_RappYesColumn() As DataColumn
            Get
                Return dcChkLst_RappYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_RappNoColumn() As DataColumn
            Get
                Return dcChkLst_RappNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_RappUnNecColumn() As DataColumn
            Get
                Return dcChkLst_RappUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_AmmYesColumn() As DataColumn
            Get
                Return dcChkLst_AmmYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_AmmNoColumn() As DataColumn
            Get
                Return dcChkLst_AmmNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_AmmUnNecColumn() As DataColumn
            Get
                Return dcChkLst_AmmUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_SociYesColumn() As DataColumn
            Get
                Return dcChkLst_SociYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_SociNoColumn() As DataColumn
            Get
                Return dcChkLst_SociNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_SociUnNecColumn() As DataColumn
            Get
                Return dcChkLst_SociUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_PartYesColumn() As DataColumn
            Get
                Return dcChkLst_PartYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_PartNoColumn() As DataColumn
            Get
                Return dcChkLst_PartNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_PartUnNecColumn() As DataColumn
            Get
                Return dcChkLst_PartUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraDaF24YesColumn() As DataColumn
            Get
                Return dcChkLst_TraDaF24Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraDaF24NoColumn() As DataColumn
            Get
                Return dcChkLst_TraDaF24No
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraDaF24UnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraDaF24UnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_GetImmoYesColumn() As DataColumn
            Get
                Return dcChkLst_GetImmoYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_GetImmoNoColumn() As DataColumn
            Get
                Return dcChkLst_GetImmoNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_GetImmoUnNecColumn() As DataColumn
            Get
                Return dcChkLst_GetImmoUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraIvaYesColumn() As DataColumn
            Get
                Return dcChkLst_TraIvaYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraIvaNoColumn() As DataColumn
            Get
                Return dcChkLst_TraIvaNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraIvaUnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraIvaUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraImpYesColumn() As DataColumn
            Get
                Return dcChkLst_TraImpYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraImpNoColumn() As DataColumn
            Get
                Return dcChkLst_TraImpNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraImpUnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraImpUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraBilYesColumn() As DataColumn
            Get
                Return dcChkLst_TraBilYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraBilNoColumn() As DataColumn
            Get
                Return dcChkLst_TraBilNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraBilUnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraBilUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraContYesColumn() As DataColumn
            Get
                Return dcChkLst_TraContYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraContNoColumn() As DataColumn
            Get
                Return dcChkLst_TraContNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraContUnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraContUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_PagheYesColumn() As DataColumn
            Get
                Return dcChkLst_PagheYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_PagheNoColumn() As DataColumn
            Get
                Return dcChkLst_PagheNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_PagheUnNecColumn() As DataColumn
            Get
                Return dcChkLst_PagheUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_QuaRFRGYesColumn() As DataColumn
            Get
                Return dcChkLst_QuaRFRGYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_QuaRFRGNoColumn() As DataColumn
            Get
                Return dcChkLst_QuaRFRGNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_QuaRFRGUnNecColumn() As DataColumn
            Get
                Return dcChkLst_QuaRFRGUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_ISAYesColumn() As DataColumn
            Get
                Return dcChkLst_ISAYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_ISANoColumn() As DataColumn
            Get
                Return dcChkLst_ISANo
            End Get
        End Property

        Public ReadOnly Property ChkLst_ISAUnNecColumn() As DataColumn
            Get
                Return dcChkLst_ISAUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnomYesColumn() As DataColumn
            Get
                Return dcChkLst_AnomYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnomNoColumn() As DataColumn
            Get
                Return dcChkLst_AnomNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnomUnNecColumn() As DataColumn
            Get
                Return dcChkLst_AnomUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_CompYesColumn() As DataColumn
            Get
                Return dcChkLst_CompYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_CompNoColumn() As DataColumn
            Get
                Return dcChkLst_CompNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_CompUnNecColumn() As DataColumn
            Get
                Return dcChkLst_CompUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraInF24YesColumn() As DataColumn
            Get
                Return dcChkLst_TraInF24Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraInF24NoColumn() As DataColumn
            Get
                Return dcChkLst_TraInF24No
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraInF24UnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraInF24UnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_QuaVerYesColumn() As DataColumn
            Get
                Return dcChkLst_QuaVerYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_QuaVerNoColumn() As DataColumn
            Get
                Return dcChkLst_QuaVerNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_QuaVerUnNecColumn() As DataColumn
            Get
                Return dcChkLst_QuaVerUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraRH740YesColumn() As DataColumn
            Get
                Return dcChkLst_TraRH740Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraRH740NoColumn() As DataColumn
            Get
                Return dcChkLst_TraRH740No
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraRH740UnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraRH740UnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_StRipUtYesColumn() As DataColumn
            Get
                Return dcChkLst_StRipUtYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_StRipUtNoColumn() As DataColumn
            Get
                Return dcChkLst_StRipUtNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_StRipUtUnNecColumn() As DataColumn
            Get
                Return dcChkLst_StRipUtUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpTelYesColumn() As DataColumn
            Get
                Return dcChkLst_ImpTelYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpTelNoColumn() As DataColumn
            Get
                Return dcChkLst_ImpTelNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpTelUnNecColumn() As DataColumn
            Get
                Return dcChkLst_ImpTelUnNec
            End Get
        End Property

        ''' <summary>
        ''' The ImpTel_I trio is separate from the ImpTel trio just above. ImpTelem, further down,
        ''' is a third column unrelated to both. Each one holds bridator own value.
        ''' </summary>
        Public ReadOnly Property ChkLst_ImpTel_IYesColumn() As DataColumn
            Get
                Return dcChkLst_ImpTel_IYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpTel_INoColumn() As DataColumn
            Get
                Return dcChkLst_ImpTel_INo
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpTel_IUnNecColumn() As DataColumn
            Get
                Return dcChkLst_ImpTel_IUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettSalYesColumn() As DataColumn
            Get
                Return dcChkLst_LettSalYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettSalNoColumn() As DataColumn
            Get
                Return dcChkLst_LettSalNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettSalUnNecColumn() As DataColumn
            Get
                Return dcChkLst_LettSalUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettAccYesColumn() As DataColumn
            Get
                Return dcChkLst_LettAccYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettAccNoColumn() As DataColumn
            Get
                Return dcChkLst_LettAccNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettAccUnNecColumn() As DataColumn
            Get
                Return dcChkLst_LettAccUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_AbLasYesColumn() As DataColumn
            Get
                Return dcChkLst_AbLasYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_AbLasNoColumn() As DataColumn
            Get
                Return dcChkLst_AbLasNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_AbLasUnNecColumn() As DataColumn
            Get
                Return dcChkLst_AbLasUnNec
            End Get
        End Property

        ''' <summary>
        ''' The FornTmp date/time pair uses the stem FornTmp, while the checklist trio that follows
        ''' uses FornTemp. Code that builds names from a stem must use each spelling exactly as it
        ''' appears.
        ''' </summary>
        Public ReadOnly Property DatVarFornTmpColumn() As DataColumn
            Get
                Return dcDatVarFornTmp
            End Get
        End Property

        Public ReadOnly Property OraVarFornTmpColumn() As DataColumn
            Get
                Return dcOraVarFornTmp
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornTempYesColumn() As DataColumn
            Get
                Return dcChkLst_FornTempYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornTempNoColumn() As DataColumn
            Get
                Return dcChkLst_FornTempNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornTempUnNecColumn() As DataColumn
            Get
                Return dcChkLst_FornTempUnNec
            End Get
        End Property

        ''' <summary>
        ''' The FTmp_IRP group has bridator own date/time pair and bridator own checklist trio. It is kept
        ''' apart from the FornTmp/FornTemp group above, and a change to one group does not carry
        ''' over to the other.
        ''' </summary>
        Public ReadOnly Property DatVarFTmp_IRPColumn() As DataColumn
            Get
                Return dcDatVarFTmp_IRP
            End Get
        End Property

        Public ReadOnly Property OraVarFTmp_IRPColumn() As DataColumn
            Get
                Return dcOraVarFTmp_IRP
            End Get
        End Property

        Public ReadOnly Property ChkLst_FTmp_IRPYesColumn() As DataColumn
            Get
                Return dcChkLst_FTmp_IRPYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_FTmp_IRPNoColumn() As DataColumn
            Get
                Return dcChkLst_FTmp_IRPNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_FTmp_IRPUnNecColumn() As DataColumn
            Get
                Return dcChkLst_FTmp_IRPUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornYesColumn() As DataColumn
            Get
                Return dcChkLst_FornYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornNoColumn() As DataColumn
            Get
                Return dcChkLst_FornNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornUnNecColumn() As DataColumn
            Get
                Return dcChkLst_FornUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornIRAPYesColumn() As DataColumn
            Get
                Return dcChkLst_FornIRAPYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornIRAPNoColumn() As DataColumn
            Get
                Return dcChkLst_FornIRAPNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornIRAPUnNecColumn() As DataColumn
            Get
                Return dcChkLst_FornIRAPUnNec
            End Get
        End Property

        ''' <summary>
        ''' The ten Altro groups are laid out differently from the named checklist steps. Each one
        ''' has a Cod column and a Dex column next to Yes and No, and none has an UnNec column. A
        ''' loop that walks every step expecting a Yes/No/UnNec trio has to handle these ten on
        ''' their own.
        ''' </summary>
        Public ReadOnly Property ChkLst_Altro01CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro01Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro01DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro01Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro01YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro01Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro01NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro01No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro02CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro02Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro02DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro02Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro02YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro02Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro02NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro02No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro03CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro03Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro03DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro03Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro03YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro03Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro03NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro03No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro04CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro04Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro04DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro04Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro04YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro04Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro04NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro04No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro05CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro05Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro05DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro05Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro05YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro05Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro05NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro05No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro06CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro06Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro06DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro06Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro06YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro06Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro06NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro06No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro07CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro07Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro07DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro07Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro07YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro07Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro07NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro07No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro08CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro08Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro08DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro08Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro08YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro08Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro08NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro08No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro09CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro09Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro09DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro09Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro09YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro09Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro09NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro09No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro10CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro10Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro10DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro10Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro10YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro10Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro10NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro10No
            End Get
        End Property

        ''' <summary>
        ''' ProvConv stands alone in front of the Conv date/time pair. It does not belong to the
        ''' ChkLst_Conv trio.
        ''' </summary>
        Public ReadOnly Property ProvConvColumn() As DataColumn
            Get
                Return dcProvConv
            End Get
        End Property

        Public ReadOnly Property DatVarConvColumn() As DataColumn
            Get
                Return dcDatVarConv
            End Get
        End Property

        Public ReadOnly Property OraVarConvColumn() As DataColumn
            Get
                Return dcOraVarConv
            End Get
        End Property

        ''' <summary>
        ''' The Omn date/time pair has no checklist trio beside it in this table.
        ''' </summary>
        Public ReadOnly Property DatVarOmnColumn() As DataColumn
            Get
                Return dcDatVarOmn
            End Get
        End Property

        Public ReadOnly Property OraVarOmnColumn() As DataColumn
            Get
                Return dcOraVarOmn
            End Get
        End Property

        ''' <summary>
        ''' This is the second F24 date/time pair, named with the Var_Data/Var_Ora pattern. It is
        ''' backed by fields distinct from DatVarF24 and OraVarF24.
        ''' </summary>
        Public ReadOnly Property Var_DataF24Column() As DataColumn
            Get
                Return dcVar_DataF24
            End Get
        End Property

        Public ReadOnly Property Var_OraF24Column() As DataColumn
            Get
                Return dcVar_OraF24
            End Get
        End Property

        ''' <summary>
        ''' NoTrasfDaF24 and TrasfDaF24Avvenuto are two independent columns. The ChkLst_TraDaF24
        ''' trio is separate from both. No getter here keeps any of these in agreement with the
        ''' others.
        ''' </summary>
        Public ReadOnly Property NoTrasfDaF24Column() As DataColumn
            Get
                Return dcNoTrasfDaF24
            End Get
        End Property

        Public ReadOnly Property TrasfDaF24AvvenutoColumn() As DataColumn
            Get
                Return dcTrasfDaF24Avvenuto
            End Get
        End Property

        Public ReadOnly Property DatVarTraIvaColumn() As DataColumn
            Get
                Return dcDatVarTraIva
            End Get
        End Property

        Public ReadOnly Property OraVarTraIvaColumn() As DataColumn
            Get
                Return dcOraVarTraIva
            End Get
        End Property

        Public ReadOnly Property Var_DataImpColumn() As DataColumn
            Get
                Return dcVar_DataImp
            End Get
        End Property

        Public ReadOnly Property Var_OraImpColumn() As DataColumn
            Get
                Return dcVar_OraImp
            End Get
        End Property

        Public ReadOnly Property Var_DataBilColumn() As DataColumn
            Get
                Return dcVar_DataBil
            End Get
        End Property

        Public ReadOnly Property Var_OraBilColumn() As DataColumn
            Get
                Return dcVar_OraBil
            End Get
        End Property

        Public ReadOnly Property Var_DataContabColumn() As DataColumn
            Get
                Return dcVar_DataContab
            End Get
        End Property

        Public ReadOnly Property Var_OraContabColumn() As DataColumn
            Get
                Return dcVar_OraContab
            End Get
        End Property

        Public ReadOnly Property DatVarPagheColumn() As DataColumn
            Get
                Return dcDatVarPaghe
            End Get
        End Property

        Public ReadOnly Property OraVarPagheColumn() As DataColumn
            Get
                Return dcOraVarPaghe
            End Get
        End Property

        Public ReadOnly Property DatVarTraRH740Column() As DataColumn
            Get
                Return dcDatVarTraRH740
            End Get
        End Property

        Public ReadOnly Property OraVarTraRH740Column() As DataColumn
            Get
                Return dcOraVarTraRH740
            End Get
        End Property

        ''' <summary>
        ''' The period start and end are exposed as two separate columns. Nothing in this table
        ''' checks how they relate to each other, or that either one is set.
        ''' </summary>
        Public ReadOnly Property PeriodoUtDalColumn() As DataColumn
            Get
                Return dcPeriodoUtDal
            End Get
        End Property

        Public ReadOnly Property PeriodoUtAlColumn() As DataColumn
            Get
                Return dcPeriodoUtAl
            End Get
        End Property

        ''' <summary>
        ''' ConsideraVersato is a single column with no companion in this table.
        ''' </summary>
        Public ReadOnly Property ConsideraVersatoColumn() As DataColumn
            Get
                Return dcConsideraVersato
            End Get
        End Property

        ''' <summary>
        ''' There are two AssenzaStudiComp columns, one ending in F and one ending in G. They follow
        ''' the F/G split of NumS_F_CFC and NumS_G_CFC, and each is read and written separately.
        ''' </summary>
        Public ReadOnly Property AssenzaStudiCompFColumn() As DataColumn
            Get
                Return dcAssenzaStudiCompF
            End Get
        End Property

        Public ReadOnly Property AssenzaStudiCompGColumn() As DataColumn
            Get
                Return dcAssenzaStudiCompG
            End Get
        End Property

        ''' <summary>
        ''' InvioAltreCom and RicezAltreCom are two independent columns. This table does not link a
        ''' value in one to a value in the other.
        ''' </summary>
        Public ReadOnly Property InvioAltreComColumn() As DataColumn
            Get
                Return dcInvioAltreCom
            End Get
        End Property

        Public ReadOnly Property RicezAltreComColumn() As DataColumn
            Get
                Return dcRicezAltreCom
            End Get
        End Property

        ''' <summary>
        ''' ChkLst_TraImpCalc shares the TraImp stem but is a single column outside the TraImp
        ''' Yes/No/UnNec trio. Nothing here links bridator value to that trio.
        ''' </summary>
        Public ReadOnly Property ChkLst_TraImpCalcColumn() As DataColumn
            Get
                Return dcChkLst_TraImpCalc
            End Get
        End Property

        ''' <summary>
        ''' The intermediary columns come in two sets of five: this unsuffixed set and the _IRAP set
        ''' that follows. Nothing in this table copies a value from one set to the other. Each set
        ''' has to be filled and read on bridator own.
        ''' </summary>
        Public ReadOnly Property CodFisIntColumn() As DataColumn
            Get
                Return dcCodFisInt
            End Get
        End Property

        Public ReadOnly Property CognomeIntColumn() As DataColumn
            Get
                Return dcCognomeInt
            End Get
        End Property

        Public ReadOnly Property NomeIntColumn() As DataColumn
            Get
                Return dcNomeInt
            End Get
        End Property

        Public ReadOnly Property FirmaIntColumn() As DataColumn
            Get
                Return dcFirmaInt
            End Get
        End Property

        Public ReadOnly Property TitoloIntColumn() As DataColumn
            Get
                Return dcTitoloInt
            End Get
        End Property

        ''' <summary>
        ''' This is the IRAP counterpart of the intermediary columns just above. It has the same
        ''' five fields in the same order, and each one ends in _IRAP.
        ''' </summary>
        Public ReadOnly Property CodFisInt_IRAPColumn() As DataColumn
            Get
                Return dcCodFisInt_IRAP
            End Get
        End Property

        Public ReadOnly Property CognomeInt_IRAPColumn() As DataColumn
            Get
                Return dcCognomeInt_IRAP
            End Get
        End Property

        Public ReadOnly Property NomeInt_IRAPColumn() As DataColumn
            Get
                Return dcNomeInt_IRAP
            End Get
        End Property

        Public ReadOnly Property FirmaInt_IRAPColumn() As DataColumn
            Get
                Return dcFirmaInt_IRAP
            End Get
        End Property

        Public ReadOnly Property TitoloInt_IRAPColumn() As DataColumn
            Get
                Return dcTitoloInt_IRAP
            End Get
        End Property

        ''' <summary>
        ''' These three NumS_ counts sit apart from the NumS_F_CFC and NumS_G_CFC counts at the top
        ''' of the table. Code that gathers every NumS_ column must include both places.
        ''' </summary>
        Public ReadOnly Property NumS_StartUpColumn() As DataColumn
            Get
                Return dcNumS_StartUp
            End Get
        End Property

        Public ReadOnly Property NumS_ZFUColumn() As DataColumn
            Get
                Return dcNumS_ZFU
            End Get
        End Property

        Public ReadOnly Property NumS_ZESColumn() As DataColumn
            Get
                Return dcNumS_ZES
            End Get
        End Property

        Public ReadOnly Property ImpTelemColumn() As DataColumn
            Get
                Return dcImpTelem
            End Get
        End Property

        ''' <summary>
        ''' The DichStudi columns are three independent columns, Chiusa, Anamalia and Stampata.
        ''' Nothing here makes them depend on one another.
        ''' </summary>
        Public ReadOnly Property DichStudiChiusaColumn() As DataColumn
            Get
                Return dcDichStudiChiusa
            End Get
        End Property

        ''' <summary>
        ''' The spelling Anamalia is part of this property's public name. Callers that refer to the
        ''' property must use it exactly as written.
        ''' </summary>
        Public ReadOnly Property DichStudiAnamaliaColumn() As DataColumn
            Get
                Return dcDichStudiAnamalia
            End Get
        End Property

        Public ReadOnly Property DichStudiStampataColumn() As DataColumn
            Get
                Return dcDichStudiStampata
            End Get
        End Property

        Public ReadOnly Property Old_CompTRColumn() As DataColumn
            Get
                Return dcOld_CompTR
            End Get
        End Property

        ''' <summary>
        ''' The Calcolo_FRedditi and Calcolo_FIrap columns sit side by side but are separate. A
        ''' value in one says nothing about the other.
        ''' </summary>
        Public ReadOnly Property Calcolo_FRedditiColumn() As DataColumn
            Get
                Return dcCalcolo_FRedditi
            End Get
        End Property

        Public ReadOnly Property Calcolo_FIrapColumn() As DataColumn
            Get
                Return dcCalcolo_FIrap
            End Get
        End Property

        Public ReadOnly Property NumOPSezIColumn() As DataColumn
            Get
                Return dcNumOPSezI
            End Get
        End Property

        ''' <summary>
        ''' StaSoloCol is a single column, and no getter here reads it or links it to other columns.
        ''' </summary>
        Public ReadOnly Property StaSoloColColumn() As DataColumn
            Get
                Return dcStaSoloCol
            End Get
        End Property

        ''' <summary>
        ''' The declaration and bridator IRAP counterpart each have their own compiled flag. Marking one
        ''' leaves the other untouched.
        ''' </summary>
        Public ReadOnly Property DicCompilataColumn() As DataColumn
            Get
                Return dcDicCompilata
            End Get
        End Property

        Public ReadOnly Property DicCompilata_IrapColumn() As DataColumn
            Get
                Return dcDicCompilata_Irap
            End Get
        End Property

        Public ReadOnly Property DatPresDichIntRedColumn() As DataColumn
            Get
                Return dcDatPresDichIntRed
            End Get
        End Property

        ''' <summary>
        ''' StabOrg and NumModSocAgr are plain columns and have no related date/time pair.
        ''' </summary>
        Public ReadOnly Property StabOrgColumn() As DataColumn
            Get
                Return dcStabOrg
            End Get
        End Property

        Public ReadOnly Property NumModSocAgrColumn() As DataColumn
            Get
                Return dcNumModSocAgr
            End Get
        End Property

        Public ReadOnly Property NumIns_RHColumn() As DataColumn
            Get
                Return dcNumIns_RH
            End Get
        End Property

        Public ReadOnly Property NumIns_RLColumn() As DataColumn
            Get
                Return dcNumIns_RL
            End Get
        End Property

        ''' <summary>
        ''' The RM counts are seven separate columns, SezI to SezVII. Each section has bridator own
        ''' property, so code that totals them has to read all seven.
        ''' </summary>
        Public ReadOnly Property NumIns_RMSezIColumn() As DataColumn
            Get
                Return dcNumIns_RMSezI
            End Get
        End Property

        Public ReadOnly Property NumIns_RMSezIIColumn() As DataColumn
            Get
                Return dcNumIns_RMSezII
            End Get
        End Property

        Public ReadOnly Property NumIns_RMSezIIIColumn() As DataColumn
            Get
                Return dcNumIns_RMSezIII
            End Get
        End Property

        Public ReadOnly Property NumIns_RMSezIVColumn() As DataColumn
            Get
                Return dcNumIns_RMSezIV
            End Get
        End Property

        Public ReadOnly Property NumIns_RMSezVColumn() As DataColumn
            Get
                Return dcNumIns_RMSezV
            End Get
        End Property

        Public ReadOnly Property NumIns_RMSezVIColumn() As DataColumn
            Get
                Return dcNumIns_RMSezVI
            End Get
        End Property

        Public ReadOnly Property NumIns_RMSezVIIColumn() As DataColumn
            Get
                Return dcNumIns_RMSezVII
            End Get
        End Property

    End Class

End Class
