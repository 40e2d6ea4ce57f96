Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_184DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Each accessor in this table returns the DataColumn object held in the matching
        ''' dc-prefixed field. It is the same instance the table uses, not a copy. Setting Caption,
        ''' DefaultValue, AllowDBNull, MaxLength or Expression on the returned column changes the
        ''' schema for every row of this table.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                ' This reads the field directly and does no lookup in the Columns collection by
                ' name. Renaming the column's ColumnName does not affect this accessor, and no
                ' exception is raised here. If the field has not been assigned, the getter returns
                ' Nothing, and the failure shows up later at the caller that dereferences it.
                Return Me.dcFLAG
            End Get
        End Property

        ''' <summary>
        ''' The accessors are ReadOnly, so callers can change a column's settings but cannot swap in
        ''' another column. Replacing a column would have to go through the field itself, and this
        ''' accessor would then return the new object.
        ''' </summary>
        Public ReadOnly Property ChiavePadreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        ''' <summary>
        ''' Every accessor follows the same naming rule: the field name without the dc prefix,
        ''' followed by Column. A new column needs both a field and an accessor named this way so
        ''' the persistence layer can reach it by name. Renaming an accessor breaks every caller
        ''' that binds to the old name.
        ''' </summary>
        Public ReadOnly Property ChiaveCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveMovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiaveMov
            End Get
        End Property

        ''' <summary>
        ''' The section columns start here. Each name begins with S and a section number, sometimes
        ''' followed by a suffix. The number alone does not identify a column, because several
        ''' sections expose more than one column.
        ''' </summary>
        Public ReadOnly Property S1QuaRifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS1QuaRif
            End Get
        End Property

        ''' <summary>
        ''' Sections S2, S3 and S4 each expose four columns, c1 to c4, with the same suffixes. Code
        ''' that walks c1 to c4 for one of these sections can be reused for the other two only while
        ''' all three keep this shape.
        ''' </summary>
        Public ReadOnly Property S2c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS2c1
            End Get
        End Property

        Public ReadOnly Property S2c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS2c2
            End Get
        End Property

        Public ReadOnly Property S2c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS2c3
            End Get
        End Property

        Public ReadOnly Property S2c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS2c4
            End Get
        End Property

        Public ReadOnly Property S3c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS3c1
            End Get
        End Property

        Public ReadOnly Property S3c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS3c2
            End Get
        End Property

        Public ReadOnly Property S3c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS3c3
            End Get
        End Property

        Public ReadOnly Property S3c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS3c4
            End Get
        End Property

        Public ReadOnly Property S4c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS4c1
            End Get
        End Property

        Public ReadOnly Property S4c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS4c2
            End Get
        End Property

        Public ReadOnly Property S4c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS4c3
            End Get
        End Property

        Public ReadOnly Property S4c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS4c4
            End Get
        End Property

        Public ReadOnly Property S5PerdLimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS5PerdLim
            End Get
        End Property

        Public ReadOnly Property S6PerdPienaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS6PerdPiena
            End Get
        End Property

        ''' <summary>
        ''' S7 and S8 each expose _c1 and _c2 suffixes. Here the suffix is joined to a named part
        ''' with an underscore, unlike the plain c1 form used in S2 to S4.
        ''' </summary>
        Public ReadOnly Property S7PlusvRat_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS7PlusvRat_c1
            End Get
        End Property

        Public ReadOnly Property S7PlusvRat_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS7PlusvRat_c2
            End Get
        End Property

        Public ReadOnly Property S8QuotaPlusv_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS8QuotaPlusv_c1
            End Get
        End Property

        Public ReadOnly Property S8QuotaPlusv_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS8QuotaPlusv_c2
            End Get
        End Property

        ''' <summary>
        ''' S9 exposes only _c1 and S10 exposes only _c2. Neither section has the other suffix in
        ''' this table, so code that pairs c1 with c2 must not assume both exist for these numbers.
        ''' </summary>
        Public ReadOnly Property S9ContrRat_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS9ContrRat_c1
            End Get
        End Property

        Public ReadOnly Property S10QuotaContr_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS10QuotaContr_c2
            End Get
        End Property

        ''' <summary>
        ''' All seven S11 accessors use a named suffix after an underscore, not a positional
        ''' c-number.
        ''' </summary>
        Public ReadOnly Property S11_ImpegnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_Impegno
            End Get
        End Property

        Public ReadOnly Property S11_EsclusioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_Esclusione
            End Get
        End Property

        Public ReadOnly Property S11_CausaDisapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_CausaDisap
            End Get
        End Property

        Public ReadOnly Property S11_SocNonOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_SocNonOp
            End Get
        End Property

        Public ReadOnly Property S11_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_Irap
            End Get
        End Property

        Public ReadOnly Property S11_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_IVA
            End Get
        End Property

        Public ReadOnly Property S11_CasiParColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS11_CasiPar
            End Get
        End Property

        ''' <summary>
        ''' Sections S12 to S17 expose only c1 and c4, with no c2 or c3. A loop that builds names c1
        ''' to c4, as for S2 to S4, would ask for accessors that do not exist here.
        ''' </summary>
        Public ReadOnly Property S12_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS12_c1
            End Get
        End Property

        Public ReadOnly Property S12_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS12_c4
            End Get
        End Property

        Public ReadOnly Property S13_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS13_c1
            End Get
        End Property

        Public ReadOnly Property S13_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS13_c4
            End Get
        End Property

        Public ReadOnly Property S14_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS14_c1
            End Get
        End Property

        Public ReadOnly Property S14_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS14_c4
            End Get
        End Property

        Public ReadOnly Property S15_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS15_c1
            End Get
        End Property

        Public ReadOnly Property S15_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS15_c4
            End Get
        End Property

        Public ReadOnly Property S16_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS16_c1
            End Get
        End Property

        Public ReadOnly Property S16_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS16_c4
            End Get
        End Property

        Public ReadOnly Property S17_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS17_c1
            End Get
        End Property

        Public ReadOnly Property S17_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS17_c4
            End Get
        End Property

        ''' <summary>
        ''' S18 exposes c2, c3 and c5 only. It has no c1 or c4, unlike bridator neighbours S17 and S19.
        ''' </summary>
        Public ReadOnly Property S18_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS18_c2
            End Get
        End Property

        Public ReadOnly Property S18_c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS18_c3
            End Get
        End Property

        Public ReadOnly Property S18_c5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS18_c5
            End Get
        End Property

        ''' <summary>
        ''' S19 has the full c1 to c4 set again, with underscore-joined suffixes. S2 to S4 have the
        ''' same positions but join the suffix without an underscore, so names built from a pattern
        ''' must allow for both forms.
        ''' </summary>
        Public ReadOnly Property S19_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS19_c1
            End Get
        End Property

        Public ReadOnly Property S19_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS19_c2
            End Get
        End Property

        Public ReadOnly Property S19_c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS19_c3
            End Get
        End Property

        Public ReadOnly Property S19_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS19_c4
            End Get
        End Property

        ''' <summary>
        ''' S20 is a single column with no suffix. The same holds for S40 and for each section from
        ''' S79 on, except S98.
        ''' </summary>
        Public ReadOnly Property S20Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS20
            End Get
        End Property

        ''' <summary>
        ''' S21 and S22 expose the same four suffixes in the same order. Any change to one group's
        ''' columns has to be mirrored in the other, or code that handles both groups the same way
        ''' will miss a column.
        ''' </summary>
        Public ReadOnly Property S21_CodFisContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS21_CodFisCont
            End Get
        End Property

        Public ReadOnly Property S21_Denom1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS21_Denom1
            End Get
        End Property

        Public ReadOnly Property S21_SoggNoResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS21_SoggNoRes
            End Get
        End Property

        Public ReadOnly Property S21_R1_UtDistrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS21_R1_UtDistr
            End Get
        End Property

        Public ReadOnly Property S22_CodFisContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS22_CodFisCont
            End Get
        End Property

        Public ReadOnly Property S22_Denom1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS22_Denom1
            End Get
        End Property

        Public ReadOnly Property S22_SoggNoResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS22_SoggNoRes
            End Get
        End Property

        Public ReadOnly Property S22_R1_UtDistrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS22_R1_UtDistr
            End Get
        End Property

        ''' <summary>
        ''' S24 and S25 alternate suffixes: positions 1 and 3 end in Num, and positions 2 and 4 end
        ''' in Imp. The position number and the suffix must both match for a name lookup to succeed.
        ''' </summary>
        Public ReadOnly Property S24_c1NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS24_c1Num
            End Get
        End Property

        Public ReadOnly Property S24_c2ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS24_c2Imp
            End Get
        End Property

        Public ReadOnly Property S24_c3NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS24_c3Num
            End Get
        End Property

        Public ReadOnly Property S24_c4ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS24_c4Imp
            End Get
        End Property

        Public ReadOnly Property S25_c1NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS25_c1Num
            End Get
        End Property

        Public ReadOnly Property S25_c2ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS25_c2Imp
            End Get
        End Property

        Public ReadOnly Property S25_c3NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS25_c3Num
            End Get
        End Property

        Public ReadOnly Property S25_c4ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS25_c4Imp
            End Get
        End Property

        ''' <summary>
        ''' S26 is a single column with a compound suffix. Between S22 and S24 the section numbers
        ''' skip S23, so names built from a running counter must skip that number.
        ''' </summary>
        Public ReadOnly Property S26SpNewCostResiduoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS26SpNewCostResiduo
            End Get
        End Property

        ''' <summary>
        ''' Sections S27 to S36 each repeat the same five suffixes in the same order: VoceBilancio,
        ''' ValIni, Incr, Decr, ValFin. That makes ten groups of five, fifty columns in all. A
        ''' change to the shape of one group has to be applied to all ten, or code that handles them
        ''' the same way will miss a column.
        ''' </summary>
        Public ReadOnly Property S27VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS27VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S27ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS27ValIni
            End Get
        End Property

        Public ReadOnly Property S27IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS27Incr
            End Get
        End Property

        Public ReadOnly Property S27DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS27Decr
            End Get
        End Property

        Public ReadOnly Property S27ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS27ValFin
            End Get
        End Property

        ''' <summary>
        ''' This group has the same shape as S27. Only the section number differs.
        ''' </summary>
        Public ReadOnly Property S28VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS28VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S28ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS28ValIni
            End Get
        End Property

        Public ReadOnly Property S28IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS28Incr
            End Get
        End Property

        Public ReadOnly Property S28DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS28Decr
            End Get
        End Property

        Public ReadOnly Property S28ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS28ValFin
            End Get
        End Property

        Public ReadOnly Property S29VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS29VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S29ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS29ValIni
            End Get
        End Property

        Public ReadOnly Property S29IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS29Incr
            End Get
        End Property

        Public ReadOnly Property S29DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS29Decr
            End Get
        End Property

        Public ReadOnly Property S29ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS29ValFin
            End Get
        End Property

        Public ReadOnly Property S30VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS30VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S30ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS30ValIni
            End Get
        End Property

        Public ReadOnly Property S30IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS30Incr
            End Get
        End Property

        Public ReadOnly Property S30DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS30Decr
            End Get
        End Property

        Public ReadOnly Property S30ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS30ValFin
            End Get
        End Property

        Public ReadOnly Property S31VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS31VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S31ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS31ValIni
            End Get
        End Property

        Public ReadOnly Property S31IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS31Incr
            End Get
        End Property

        Public ReadOnly Property S31DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS31Decr
            End Get
        End Property

        Public ReadOnly Property S31ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS31ValFin
            End Get
        End Property

        Public ReadOnly Property S32VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS32VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S32ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS32ValIni
            End Get
        End Property

        Public ReadOnly Property S32IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS32Incr
            End Get
        End Property

        Public ReadOnly Property S32DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS32Decr
            End Get
        End Property

        Public ReadOnly Property S32ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS32ValFin
            End Get
        End Property

        ''' <summary>
        ''' This group has the same shape as S27 and the other groups up to S36.
        ''' </summary>
        Public ReadOnly Property S33VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS33VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S33ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS33ValIni
            End Get
        End Property

        Public ReadOnly Property S33IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS33Incr
            End Get
        End Property

        Public ReadOnly Property S33DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS33Decr
            End Get
        End Property

        Public ReadOnly Property S33ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS33ValFin
            End Get
        End Property

        Public ReadOnly Property S34VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS34VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S34ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS34ValIni
            End Get
        End Property

        Public ReadOnly Property S34IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS34Incr
            End Get
        End Property

        Public ReadOnly Property S34DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS34Decr
            End Get
        End Property

        Public ReadOnly Property S34ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS34ValFin
            End Get
        End Property

        Public ReadOnly Property S35VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS35VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S35ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS35ValIni
            End Get
        End Property

        Public ReadOnly Property S35IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS35Incr
            End Get
        End Property

        Public ReadOnly Property S35DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS35Decr
            End Get
        End Property

        Public ReadOnly Property S35ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS35ValFin
            End Get
        End Property

        Public ReadOnly Property S36VoceBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS36VoceBilancio
            End Get
        End Property

        Public ReadOnly Property S36ValIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS36ValIni
            End Get
        End Property

        Public ReadOnly Property S36IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS36Incr
            End Get
        End Property

        Public ReadOnly Property S36DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS36Decr
            End Get
        End Property

        Public ReadOnly Property S36ValFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS36ValFin
            End Get
        End Property

        ''' <summary>
        ''' The section numbers jump from S36 to S40. Code that builds accessor names from a running
        ''' number must skip S37 to S39, or it will ask for accessors that do not exist.
        ''' </summary>
        Public ReadOnly Property S40Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS40
            End Get
        End Property

        ''' <summary>
        ''' S41 exposes two named columns, and S43 uses underscore-joined names. The two sections do
        ''' not follow the same naming pattern.
        ''' </summary>
        Public ReadOnly Property S41CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS41CodFis
            End Get
        End Property

        Public ReadOnly Property S41RitenuteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS41Ritenute
            End Get
        End Property

        ''' <summary>
        ''' S42 combines a position and a name in each suffix, c1 to c6. Both parts have to match
        ''' exactly for a name-based lookup to succeed.
        ''' </summary>
        Public ReadOnly Property S42_c1TipoContrAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS42_c1TipoContrA
            End Get
        End Property

        Public ReadOnly Property S42_c2TipoContrBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS42_c2TipoContrB
            End Get
        End Property

        Public ReadOnly Property S42_c3TipoContrCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS42_c3TipoContrC
            End Get
        End Property

        Public ReadOnly Property S42_c4PossDocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS42_c4PossDoc
            End Get
        End Property

        Public ReadOnly Property S42_c5CompPosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS42_c5CompPos
            End Get
        End Property

        Public ReadOnly Property S42_c6CompNegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS42_c6CompNeg
            End Get
        End Property

        Public ReadOnly Property S43_CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS43_CodFis
            End Get
        End Property

        Public ReadOnly Property S43_FisEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS43_FisEst
            End Get
        End Property

        Public ReadOnly Property S43_Denom1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS43_Denom1
            End Get
        End Property

        Public ReadOnly Property S43_CodRappColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS43_CodRapp
            End Get
        End Property

        ''' <summary>
        ''' The ten S44 accessors all share the DedAce prefix, each followed by a distinct final
        ''' word. None of them has a positional c-number.
        ''' </summary>
        Public ReadOnly Property S44DedAceSpettanteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceSpettante
            End Get
        End Property

        Public ReadOnly Property S44DedAceResPrecDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceResPrecDich
            End Get
        End Property

        Public ReadOnly Property S44DedAceRicevutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceRicevuto
            End Get
        End Property

        Public ReadOnly Property S44DedAceCompensatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceCompensato
            End Get
        End Property

        Public ReadOnly Property S44DedAceAttribuitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceAttribuito
            End Get
        End Property

        Public ReadOnly Property S44DedAceCedutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceCeduto
            End Get
        End Property

        Public ReadOnly Property S44DedAceRimborsoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceRimborso
            End Get
        End Property

        Public ReadOnly Property S44DedAceTraspConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceTraspCons
            End Get
        End Property

        Public ReadOnly Property S44DedAceResiduoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceResiduo
            End Get
        End Property

        Public ReadOnly Property S44DedAceRiversatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS44DedAceRiversato
            End Get
        End Property

        ''' <summary>
        ''' S45 mixes named suffixes with two positional ones, c10 and c14. The positional ones do
        ''' not form a run; no c11 to c13 accessor exists for S45.
        ''' </summary>
        Public ReadOnly Property S45IncrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45Incr
            End Get
        End Property

        Public ReadOnly Property S45DecrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45Decr
            End Get
        End Property

        Public ReadOnly Property S45RidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45Rid
            End Get
        End Property

        Public ReadOnly Property S45DiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45Diff
            End Get
        End Property

        Public ReadOnly Property S45PatrNettoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45PatrNetto
            End Get
        End Property

        Public ReadOnly Property S45MinImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45MinImp
            End Get
        End Property

        Public ReadOnly Property S45RendColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45Rend
            End Get
        End Property

        Public ReadOnly Property S45CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45CodFis
            End Get
        End Property

        Public ReadOnly Property S45RendAttrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45RendAttr
            End Get
        End Property

        Public ReadOnly Property S45c10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45c10
            End Get
        End Property

        Public ReadOnly Property S45RendTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45RendTot
            End Get
        End Property

        Public ReadOnly Property S45EccCreIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45EccCreIrap
            End Get
        End Property

        Public ReadOnly Property S45EccAttrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45EccAttr
            End Get
        End Property

        Public ReadOnly Property S45c14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS45c14
            End Get
        End Property

        ''' <summary>
        ''' S46 runs from c1 to c11 with no gaps. It is the only section here with more than six
        ''' consecutive positional columns.
        ''' </summary>
        Public ReadOnly Property S46c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c1
            End Get
        End Property

        Public ReadOnly Property S46c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c2
            End Get
        End Property

        Public ReadOnly Property S46c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c3
            End Get
        End Property

        Public ReadOnly Property S46c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c4
            End Get
        End Property

        Public ReadOnly Property S46c5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c5
            End Get
        End Property

        Public ReadOnly Property S46c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c6
            End Get
        End Property

        Public ReadOnly Property S46c7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c7
            End Get
        End Property

        Public ReadOnly Property S46c8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c8
            End Get
        End Property

        Public ReadOnly Property S46c9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c9
            End Get
        End Property

        Public ReadOnly Property S46c10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c10
            End Get
        End Property

        Public ReadOnly Property S46c11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS46c11
            End Get
        End Property

        ''' <summary>
        ''' The nine S47 accessors use underscore-joined named suffixes and no positional numbers.
        ''' </summary>
        Public ReadOnly Property S47_AbbonamentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_Abbonamento
            End Get
        End Property

        Public ReadOnly Property S47_NumAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_NumAbb
            End Get
        End Property

        Public ReadOnly Property S47_ComColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_Com
            End Get
        End Property

        Public ReadOnly Property S47_ProColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_Pro
            End Get
        End Property

        Public ReadOnly Property S47_CodComColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_CodCom
            End Get
        End Property

        Public ReadOnly Property S47_FrazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_Frazione
            End Get
        End Property

        Public ReadOnly Property S47_CapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_Cap
            End Get
        End Property

        Public ReadOnly Property S47_CategColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_Categ
            End Get
        End Property

        Public ReadOnly Property S47_DataVerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS47_DataVer
            End Get
        End Property

        ''' <summary>
        ''' Sections S48 to S53 use an uppercase C in C1 and C2, where most other sections use a
        ''' lowercase c. VB identifiers ignore case, but Type.GetProperty without
        ''' BindingFlags.IgnoreCase does not, so names built as strings must use the exact case.
        ''' </summary>
        Public ReadOnly Property S48CR_AmmCompC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS48CR_AmmCompC1
            End Get
        End Property

        Public ReadOnly Property S48CR_AmmCompC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS48CR_AmmCompC2
            End Get
        End Property

        Public ReadOnly Property S49CR_PerditeC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS49CR_PerditeC1
            End Get
        End Property

        Public ReadOnly Property S49CR_PerditeC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS49CR_PerditeC2
            End Get
        End Property

        ''' <summary>
        ''' S50 exposes only C2. There is no C1 accessor for S50, unlike S48, S49 and S51 to S53.
        ''' </summary>
        Public ReadOnly Property S50CR_DifferC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS50CR_DifferC2
            End Get
        End Property

        Public ReadOnly Property S51CR_SvalC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS51CR_SvalC1
            End Get
        End Property

        Public ReadOnly Property S51CR_SvalC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS51CR_SvalC2
            End Get
        End Property

        Public ReadOnly Property S52CR_RisFinC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS52CR_RisFinC1
            End Get
        End Property

        Public ReadOnly Property S52CR_RisFinC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS52CR_RisFinC2
            End Get
        End Property

        Public ReadOnly Property S53CR_ValoreC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS53CR_ValoreC1
            End Get
        End Property

        Public ReadOnly Property S53CR_ValoreC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS53CR_ValoreC2
            End Get
        End Property

        ''' <summary>
        ''' Sections S54 to S78 mostly come as a c1/c2 pair under a shared named suffix. S66 and S74
        ''' instead expose c1 to c4.
        ''' </summary>
        Public ReadOnly Property S54_c1ImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS54_c1Immobili
            End Get
        End Property

        Public ReadOnly Property S54_c2ImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS54_c2Immobili
            End Get
        End Property

        Public ReadOnly Property S55_c1AttiImmatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS55_c1AttiImmat
            End Get
        End Property

        Public ReadOnly Property S55_c2AttiImmatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS55_c2AttiImmat
            End Get
        End Property

        Public ReadOnly Property S56_c1AltreAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS56_c1AltreAtt
            End Get
        End Property

        Public ReadOnly Property S56_c2AltreAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS56_c2AltreAtt
            End Get
        End Property

        Public ReadOnly Property S57_c1PartecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS57_c1Partec
            End Get
        End Property

        Public ReadOnly Property S57_c2PartecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS57_c2Partec
            End Get
        End Property

        Public ReadOnly Property S58_c1AltreAttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS58_c1AltreAttFin
            End Get
        End Property

        Public ReadOnly Property S58_c2AltreAttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS58_c2AltreAttFin
            End Get
        End Property

        ''' <summary>
        ''' S59 and S73 both use the suffix ImpDiff, but they belong to different sections. Code
        ''' must not treat them as interchangeable.
        ''' </summary>
        Public ReadOnly Property S59_c1ImpDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS59_c1ImpDiff
            End Get
        End Property

        Public ReadOnly Property S59_c2ImpDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS59_c2ImpDiff
            End Get
        End Property

        Public ReadOnly Property S60_c1InvImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS60_c1InvImm
            End Get
        End Property

        Public ReadOnly Property S60_c2InvImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS60_c2InvImm
            End Get
        End Property

        Public ReadOnly Property S61_c1RimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS61_c1Rim
            End Get
        End Property

        Public ReadOnly Property S61_c2RimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS61_c2Rim
            End Get
        End Property

        Public ReadOnly Property S62_c1CreditiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS62_c1Crediti
            End Get
        End Property

        Public ReadOnly Property S62_c2CreditiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS62_c2Crediti
            End Get
        End Property

        Public ReadOnly Property S63_c1AttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS63_c1AttFin
            End Get
        End Property

        Public ReadOnly Property S63_c2AttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS63_c2AttFin
            End Get
        End Property

        Public ReadOnly Property S64_c1FondiLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS64_c1FondiLiq
            End Get
        End Property

        Public ReadOnly Property S64_c2FondiLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS64_c2FondiLiq
            End Get
        End Property

        Public ReadOnly Property S65_c1LavCorsoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS65_c1LavCorso
            End Get
        End Property

        Public ReadOnly Property S65_c2LavCorsoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS65_c2LavCorso
            End Get
        End Property

        ''' <summary>
        ''' S66 extends to four positions, c1 to c4, under the same suffix. Code that assumes a
        ''' c1/c2 pair for S54 to S78 would skip c3 and c4 here.
        ''' </summary>
        Public ReadOnly Property S66_c1CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS66_c1CapSociale
            End Get
        End Property

        Public ReadOnly Property S66_c2CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS66_c2CapSociale
            End Get
        End Property

        Public ReadOnly Property S66_c3CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS66_c3CapSociale
            End Get
        End Property

        Public ReadOnly Property S66_c4CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS66_c4CapSociale
            End Get
        End Property

        Public ReadOnly Property S67_c1RiserveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS67_c1Riserve
            End Get
        End Property

        Public ReadOnly Property S67_c2RiserveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS67_c2Riserve
            End Get
        End Property

        Public ReadOnly Property S68_c1UtiliEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS68_c1UtiliEsPrec
            End Get
        End Property

        Public ReadOnly Property S68_c2UtiliEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS68_c2UtiliEsPrec
            End Get
        End Property

        Public ReadOnly Property S69_c1UtiliEsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS69_c1UtiliEs
            End Get
        End Property

        Public ReadOnly Property S69_c2UtiliEsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS69_c2UtiliEs
            End Get
        End Property

        Public ReadOnly Property S70_c1FinObbligColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS70_c1FinObblig
            End Get
        End Property

        Public ReadOnly Property S70_c2FinObbligColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS70_c2FinObblig
            End Get
        End Property

        Public ReadOnly Property S71_c1BancheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS71_c1Banche
            End Get
        End Property

        Public ReadOnly Property S71_c2BancheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS71_c2Banche
            End Get
        End Property

        Public ReadOnly Property S72_c1AltrePassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS72_c1AltrePass
            End Get
        End Property

        Public ReadOnly Property S72_c2AltrePassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS72_c2AltrePass
            End Get
        End Property

        Public ReadOnly Property S73_c1ImpDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS73_c1ImpDiff
            End Get
        End Property

        Public ReadOnly Property S73_c2ImpDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS73_c2ImpDiff
            End Get
        End Property

        ''' <summary>
        ''' S74 also extends to four positions, c1 to c4, like S66.
        ''' </summary>
        Public ReadOnly Property S74_c1FondiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS74_c1Fondi
            End Get
        End Property

        Public ReadOnly Property S74_c2FondiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS74_c2Fondi
            End Get
        End Property

        Public ReadOnly Property S74_c3FondiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS74_c3Fondi
            End Get
        End Property

        Public ReadOnly Property S74_c4FondiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS74_c4Fondi
            End Get
        End Property

        Public ReadOnly Property S75_c1DebitiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS75_c1Debiti
            End Get
        End Property

        Public ReadOnly Property S75_c2DebitiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS75_c2Debiti
            End Get
        End Property

        Public ReadOnly Property S76_c1FinanzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS76_c1Finanz
            End Get
        End Property

        Public ReadOnly Property S76_c2FinanzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS76_c2Finanz
            End Get
        End Property

        Public ReadOnly Property S77_c1AnticipiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS77_c1Anticipi
            End Get
        End Property

        Public ReadOnly Property S77_c2AnticipiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS77_c2Anticipi
            End Get
        End Property

        Public ReadOnly Property S78_c1PassivitaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS78_c1Passivita
            End Get
        End Property

        Public ReadOnly Property S78_c2PassivitaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS78_c2Passivita
            End Get
        End Property

        ''' <summary>
        ''' From S79 on, each section has a single column with no positional suffix, except S98.
        ''' </summary>
        Public ReadOnly Property S79RicaviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS79Ricavi
            End Get
        End Property

        Public ReadOnly Property S80AltriRicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS80AltriRic
            End Get
        End Property

        Public ReadOnly Property S81VarRimanenzeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS81VarRimanenze
            End Get
        End Property

        Public ReadOnly Property S82MateriePrimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS82MateriePrime
            End Get
        End Property

        Public ReadOnly Property S83CostiDipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS83CostiDip
            End Get
        End Property

        Public ReadOnly Property S84SvalAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS84SvalAmm
            End Get
        End Property

        Public ReadOnly Property S85AltriCostiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS85AltriCosti
            End Get
        End Property

        Public ReadOnly Property S86CostiTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS86CostiTot
            End Get
        End Property

        ''' <summary>
        ''' S87 and S95 share the suffix RisGestOp, but they are separate columns with separate
        ''' fields. Changing one does not change the other.
        ''' </summary>
        Public ReadOnly Property S87RisGestOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS87RisGestOp
            End Get
        End Property

        Public ReadOnly Property S88RicaviDestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS88RicaviDest
            End Get
        End Property

        Public ReadOnly Property S89CostiDestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS89CostiDest
            End Get
        End Property

        Public ReadOnly Property S90UtLordoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS90UtLordo
            End Get
        End Property

        Public ReadOnly Property S91AltriRicDestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS91AltriRicDest
            End Get
        End Property

        Public ReadOnly Property S92CostiDistribColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS92CostiDistrib
            End Get
        End Property

        Public ReadOnly Property S93CostiAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS93CostiAmm
            End Get
        End Property

        Public ReadOnly Property S94AltriCostiOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS94AltriCostiOp
            End Get
        End Property

        Public ReadOnly Property S95RisGestOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS95RisGestOp
            End Get
        End Property

        Public ReadOnly Property S96ProvFinanzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS96ProvFinanz
            End Get
        End Property

        Public ReadOnly Property S97ImmImmatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS97ImmImmat
            End Get
        End Property

        ''' <summary>
        ''' S98 is the only section from S79 on with two columns. They use different names after c1
        ''' and c2, so they cannot be matched up by suffix alone.
        ''' </summary>
        Public ReadOnly Property S98_c1FdoAmmortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS98_c1FdoAmmort
            End Get
        End Property

        Public ReadOnly Property S98_c2ImmMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS98_c2ImmMat
            End Get
        End Property

        Public ReadOnly Property S99ImmFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS99ImmFin
            End Get
        End Property

        Public ReadOnly Property S100RimanenzeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS100Rimanenze
            End Get
        End Property

        Public ReadOnly Property S101CrClientiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS101CrClienti
            End Get
        End Property

        Public ReadOnly Property S102AltriCredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS102AltriCred
            End Get
        End Property

        ''' <summary>
        ''' This is the last accessor in the table. A new column added after it needs bridator own field
        ''' and an accessor that follows the same naming rule.
        ''' </summary>
        Public ReadOnly Property S103AttFinNoImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS103AttFinNoImm
            End Get
        End Property
    End Class
End Class
