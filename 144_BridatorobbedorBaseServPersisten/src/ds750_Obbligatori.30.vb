Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_035DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable


#Region " strongly typed column variables"

        ''' <summary>
        ''' Each ...Column property below returns the column object held in bridator dc field. The row
        ''' accessors find their cells only through these properties, so if a field is still
        ''' Nothing, every get and set for that column fails with ArgumentNullException from the row
        ''' indexer.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                Return dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property DicOrigColumn() As System.Data.DataColumn
            Get
                Return dcDicOrig
            End Get
        End Property

        Public ReadOnly Property Calc_XColumn() As System.Data.DataColumn
            Get
                Return dcCalc_X
            End Get
        End Property

        Public ReadOnly Property DatPreColumn() As System.Data.DataColumn
            Get
                Return dcDatPre
            End Get
        End Property

        Public ReadOnly Property DataVerColumn() As System.Data.DataColumn
            Get
                Return dcDataVer
            End Get
        End Property

        Public ReadOnly Property NumVerColumn() As System.Data.DataColumn
            Get
                Return dcNumVer
            End Get
        End Property

        Public ReadOnly Property SalIrapColumn() As System.Data.DataColumn
            Get
                Return dcSalIrap
            End Get
        End Property

        Public ReadOnly Property Acc1IrapColumn() As System.Data.DataColumn
            Get
                Return dcAcc1Irap
            End Get
        End Property

        Public ReadOnly Property Acc2IrapColumn() As System.Data.DataColumn
            Get
                Return dcAcc2Irap
            End Get
        End Property

        Public ReadOnly Property ImpSostQ49Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ49
            End Get
        End Property

        Public ReadOnly Property Acc1EticaColumn() As System.Data.DataColumn
            Get
                Return dcAcc1Etica
            End Get
        End Property

        Public ReadOnly Property DirCamPrincColumn() As System.Data.DataColumn
            Get
                Return dcDirCamPrinc
            End Get
        End Property

        Public ReadOnly Property DirCamUniLocColumn() As System.Data.DataColumn
            Get
                Return dcDirCamUniLoc
            End Get
        End Property

        Public ReadOnly Property DirCamTotColumn() As System.Data.DataColumn
            Get
                Return dcDirCamTot
            End Get
        End Property

        Public ReadOnly Property IvaStuEColumn() As System.Data.DataColumn
            Get
                Return dcIvaStuE
            End Get
        End Property

        Public ReadOnly Property IvaStuFColumn() As System.Data.DataColumn
            Get
                Return dcIvaStuF
            End Get
        End Property

        Public ReadOnly Property IvaStuGColumn() As System.Data.DataColumn
            Get
                Return dcIvaStuG
            End Get
        End Property

        Public ReadOnly Property IvaStuColumn() As System.Data.DataColumn
            Get
                Return dcIvaStu
            End Get
        End Property

        Public ReadOnly Property SalSostQ8Column() As System.Data.DataColumn
            Get
                Return dcSalSostQ8
            End Get
        End Property

        Public ReadOnly Property ImpSostQ14Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ14
            End Get
        End Property

        Public ReadOnly Property ImpSostQ19Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ19
            End Get
        End Property

        Public ReadOnly Property ImpSostQ24Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ24
            End Get
        End Property

        Public ReadOnly Property ImpSostQ25c4Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ25c4
            End Get
        End Property

        Public ReadOnly Property ImpSostQ25c6Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ25c6
            End Get
        End Property

        Public ReadOnly Property ImpSostQ28Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ28
            End Get
        End Property

        Public ReadOnly Property ImpSostQ69_1Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ69_1
            End Get
        End Property

        Public ReadOnly Property ImpSosNoleggioColumn() As System.Data.DataColumn
            Get
                Return dcImpSosNoleggio
            End Get
        End Property

        Public ReadOnly Property ImpSostQ92Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ92
            End Get
        End Property

        Public ReadOnly Property ImpSostQ93Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ93
            End Get
        End Property

        Public ReadOnly Property SalSostT10Column() As System.Data.DataColumn
            Get
                Return dcSalSostT10
            End Get
        End Property

        Public ReadOnly Property SalSostT29Column() As System.Data.DataColumn
            Get
                Return dcSalSostT29
            End Get
        End Property

        Public ReadOnly Property SalSostT105T106Column() As System.Data.DataColumn
            Get
                Return dcSalSostT105T106
            End Get
        End Property

        Public ReadOnly Property SalSostM17Column() As System.Data.DataColumn
            Get
                Return dcSalSostM17
            End Get
        End Property

        Public ReadOnly Property SalSostM18Column() As System.Data.DataColumn
            Get
                Return dcSalSostM18
            End Get
        End Property

        Public ReadOnly Property SostM_SezVIIColumn() As System.Data.DataColumn
            Get
                Return dcSostM_SezVII
            End Get
        End Property

        Public ReadOnly Property TotSaldoColumn() As System.Data.DataColumn
            Get
                Return dcTotSaldo
            End Get
        End Property

        Public ReadOnly Property Acc2EticaColumn() As System.Data.DataColumn
            Get
                Return dcAcc2Etica
            End Get
        End Property

        Public ReadOnly Property Acc2IVAFEColumn() As System.Data.DataColumn
            Get
                Return dcAcc2IVAFE
            End Get
        End Property

        Public ReadOnly Property Acc2IVIEColumn() As System.Data.DataColumn
            Get
                Return dcAcc2IVIE
            End Get
        End Property

        Public ReadOnly Property Tot2AccColumn() As System.Data.DataColumn
            Get
                Return dcTot2Acc
            End Get
        End Property

        Public ReadOnly Property DirCamVersSedeColumn() As System.Data.DataColumn
            Get
                Return dcDirCamVersSede
            End Get
        End Property

        Public ReadOnly Property I_SalIrapColumn() As System.Data.DataColumn
            Get
                Return dcI_SalIrap
            End Get
        End Property

        Public ReadOnly Property I_Acc1IrapColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc1Irap
            End Get
        End Property

        Public ReadOnly Property I_Acc2IrapColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc2Irap
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ49Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ49
            End Get
        End Property

        Public ReadOnly Property I_Acc1EticaColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc1Etica
            End Get
        End Property

        Public ReadOnly Property I_DirCamPrincColumn() As System.Data.DataColumn
            Get
                Return dcI_DirCamPrinc
            End Get
        End Property

        Public ReadOnly Property I_DirCamUniLocColumn() As System.Data.DataColumn
            Get
                Return dcI_DirCamUniLoc
            End Get
        End Property

        Public ReadOnly Property I_DirCamTotColumn() As System.Data.DataColumn
            Get
                Return dcI_DirCamTot
            End Get
        End Property

        Public ReadOnly Property I_IvaStuEColumn() As System.Data.DataColumn
            Get
                Return dcI_IvaStuE
            End Get
        End Property

        Public ReadOnly Property I_IvaStuFColumn() As System.Data.DataColumn
            Get
                Return dcI_IvaStuF
            End Get
        End Property

        Public ReadOnly Property I_IvaStuGColumn() As System.Data.DataColumn
            Get
                Return dcI_IvaStuG
            End Get
        End Property

        Public ReadOnly Property I_IvaStuColumn() As System.Data.DataColumn
            Get
                Return dcI_IvaStu
            End Get
        End Property

        Public ReadOnly Property I_SalSostQ8Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostQ8
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ14Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ14
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ19Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ19
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ24Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ24
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ25c4Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ25c4
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ25c6Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ25c6
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ28Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ28
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ69_1Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ69_1
            End Get
        End Property

        Public ReadOnly Property I_ImpSosNoleggioColumn() As System.Data.DataColumn
            Get
                Return dcI_ImpSosNoleggio
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ92Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ92
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ93Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ93
            End Get
        End Property

        Public ReadOnly Property I_SalSostT10Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostT10
            End Get
        End Property

        Public ReadOnly Property I_SalSostT29Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostT29
            End Get
        End Property

        Public ReadOnly Property I_SalSostT105T106Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostT105T106
            End Get
        End Property

        Public ReadOnly Property I_SalSostM17Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostM17
            End Get
        End Property

        Public ReadOnly Property I_SalSostM18Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostM18
            End Get
        End Property

        Public ReadOnly Property I_SostM_SezVIIColumn() As System.Data.DataColumn
            Get
                Return dcI_SostM_SezVII
            End Get
        End Property

        Public ReadOnly Property I_EccVers09Column() As System.Data.DataColumn
            Get
                Return dcI_EccVers09
            End Get
        End Property

        Public ReadOnly Property I_EccVersVSColumn() As System.Data.DataColumn
            Get
                Return dcI_EccVersVS
            End Get
        End Property

        Public ReadOnly Property I_EccVersTSColumn() As System.Data.DataColumn
            Get
                Return dcI_EccVersTS
            End Get
        End Property

        Public ReadOnly Property I_EccVers50Column() As System.Data.DataColumn
            Get
                Return dcI_EccVers50
            End Get
        End Property

        Public ReadOnly Property I_TotSaldoColumn() As System.Data.DataColumn
            Get
                Return dcI_TotSaldo
            End Get
        End Property

        Public ReadOnly Property I_Acc2EticaColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc2Etica
            End Get
        End Property

        Public ReadOnly Property I_Acc2IVAFEColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc2IVAFE
            End Get
        End Property

        Public ReadOnly Property I_Acc2IVIEColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc2IVIE
            End Get
        End Property

        Public ReadOnly Property I_Tot2AccColumn() As System.Data.DataColumn
            Get
                Return dcI_Tot2Acc
            End Get
        End Property

        Public ReadOnly Property I_DirCamVersSedeColumn() As System.Data.DataColumn
            Get
                Return dcI_DirCamVersSede
            End Get
        End Property

        Public ReadOnly Property Irap_CompColumn() As System.Data.DataColumn
            Get
                Return dcIrap_Comp
            End Get
        End Property

        Public ReadOnly Property T_CompColumn() As System.Data.DataColumn
            Get
                Return dcT_Comp
            End Get
        End Property

        Public ReadOnly Property TSez7_CompColumn() As System.Data.DataColumn
            Get
                Return dcTSez7_Comp
            End Get
        End Property

        Public ReadOnly Property MSez7_CompColumn() As System.Data.DataColumn
            Get
                Return dcMSez7_Comp
            End Get
        End Property

        Public ReadOnly Property QSez3_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez3_Comp
            End Get
        End Property

        Public ReadOnly Property QSez4_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez4_Comp
            End Get
        End Property

        Public ReadOnly Property QSez6A_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez6A_Comp
            End Get
        End Property

        Public ReadOnly Property QSez6BQ25c4_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez6BQ25c4_Comp
            End Get
        End Property

        Public ReadOnly Property QSez6BQ25c6_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez6BQ25c6_Comp
            End Get
        End Property

        Public ReadOnly Property QSez6BQ28_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez6BQ28_Comp
            End Get
        End Property

        Public ReadOnly Property Etica_CompColumn() As System.Data.DataColumn
            Get
                Return dcEtica_Comp
            End Get
        End Property

        Public ReadOnly Property QSez20_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez20_Comp
            End Get
        End Property

        Public ReadOnly Property QSez23ABColumn() As System.Data.DataColumn
            Get
                Return dcQSez23AB
            End Get
        End Property

        Public ReadOnly Property QSez23CColumn() As System.Data.DataColumn
            Get
                Return dcQSez23C
            End Get
        End Property

        Public ReadOnly Property Ecc_CompColumn() As System.Data.DataColumn
            Get
                Return dcEcc_Comp
            End Get
        End Property

        Public ReadOnly Property I_Irap_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_Irap_Comp
            End Get
        End Property

        Public ReadOnly Property I_T_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_T_Comp
            End Get
        End Property

        Public ReadOnly Property I_TSez7_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_TSez7_Comp
            End Get
        End Property

        Public ReadOnly Property I_MSez7_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_MSez7_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez3_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez3_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez4_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez4_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez6A_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez6A_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez6BQ25c4_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez6BQ25c4_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez6BQ25c6_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez6BQ25c6_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez6BQ28_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez6BQ28_Comp
            End Get
        End Property

        Public ReadOnly Property I_Etica_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_Etica_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez20_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez20_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez23ABColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez23AB
            End Get
        End Property

        Public ReadOnly Property I_QSez23CColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez23C
            End Get
        End Property

        Public ReadOnly Property I_Ecc_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_Ecc_Comp
            End Get
        End Property

        Public ReadOnly Property SalIVAFEColumn() As System.Data.DataColumn
            Get
                Return dcSalIVAFE
            End Get
        End Property

        Public ReadOnly Property Acc1IVAFEColumn() As System.Data.DataColumn
            Get
                Return dcAcc1IVAFE
            End Get
        End Property

        Public ReadOnly Property SalIVIEColumn() As System.Data.DataColumn
            Get
                Return dcSalIVIE
            End Get
        End Property

        Public ReadOnly Property Acc1IVIEColumn() As System.Data.DataColumn
            Get
                Return dcAcc1IVIE
            End Get
        End Property

        Public ReadOnly Property QSez24Q102Column() As System.Data.DataColumn
            Get
                Return dcQSez24Q102
            End Get
        End Property

        Public ReadOnly Property IVAFE_CompColumn() As System.Data.DataColumn
            Get
                Return dcIVAFE_Comp
            End Get
        End Property

        Public ReadOnly Property IVIE_CompColumn() As System.Data.DataColumn
            Get
                Return dcIVIE_Comp
            End Get
        End Property

        Public ReadOnly Property I_SalIVAFEColumn() As System.Data.DataColumn
            Get
                Return dcI_SalIVAFE
            End Get
        End Property

        Public ReadOnly Property I_Acc1IVAFEColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc1IVAFE
            End Get
        End Property

        Public ReadOnly Property I_SalIVIEColumn() As System.Data.DataColumn
            Get
                Return dcI_SalIVIE
            End Get
        End Property

        Public ReadOnly Property I_Acc1IVIEColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc1IVIE
            End Get
        End Property

        Public ReadOnly Property I_QSez24Q102Column() As System.Data.DataColumn
            Get
                Return dcI_QSez24Q102
            End Get
        End Property

        Public ReadOnly Property I_IVAFE_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_IVAFE_Comp
            End Get
        End Property

        Public ReadOnly Property I_IVIE_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_IVIE_Comp
            End Get
        End Property

        Public ReadOnly Property X2CompColumn() As System.Data.DataColumn
            Get
                Return dcX2Comp
            End Get
        End Property

        Public ReadOnly Property X4CompColumn() As System.Data.DataColumn
            Get
                Return dcX4Comp
            End Get
        End Property

        Public ReadOnly Property X20CompColumn() As System.Data.DataColumn
            Get
                Return dcX20Comp
            End Get
        End Property

        Public ReadOnly Property X23CompColumn() As System.Data.DataColumn
            Get
                Return dcX23Comp
            End Get
        End Property

        Public ReadOnly Property I_X2CompColumn() As System.Data.DataColumn
            Get
                Return dcI_X2Comp
            End Get
        End Property

        Public ReadOnly Property I_X20CompColumn() As System.Data.DataColumn
            Get
                Return dcI_X20Comp
            End Get
        End Property

        Public ReadOnly Property I_X23CompColumn() As System.Data.DataColumn
            Get
                Return dcI_X23Comp
            End Get
        End Property

        Public ReadOnly Property I_X4CompColumn() As System.Data.DataColumn
            Get
                Return dcI_X4Comp
            End Get
        End Property


        Public ReadOnly Property ImpSostQ96Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ96
            End Get
        End Property

        Public ReadOnly Property ImpSostQ97Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ97
            End Get
        End Property

        Public ReadOnly Property ImpSostQ101_1Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ101_1
            End Get
        End Property

        Public ReadOnly Property ImpSostQ101_2Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ101_2
            End Get
        End Property

        Public ReadOnly Property ImpSostQ105Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ105
            End Get
        End Property

        Public ReadOnly Property SalSostT39Column() As System.Data.DataColumn
            Get
                Return dcSalSostT39
            End Get
        End Property

        Public ReadOnly Property SalSostT105T106_IIColumn() As System.Data.DataColumn
            Get
                Return dcSalSostT105T106_II
            End Get
        End Property

        Public ReadOnly Property SalSostT107T108Column() As System.Data.DataColumn
            Get
                Return dcSalSostT107T108
            End Get
        End Property

        Public ReadOnly Property SostM_SezVII_IColumn() As System.Data.DataColumn
            Get
                Return dcSostM_SezVII_I
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ96Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ96
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ97Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ97
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ101_1Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ101_1
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ101_2Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ101_2
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ105Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ105
            End Get
        End Property

        Public ReadOnly Property I_SalSostT39Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostT39
            End Get
        End Property

        Public ReadOnly Property I_SalSostT105T106_IIColumn() As System.Data.DataColumn
            Get
                Return dcI_SalSostT105T106_II
            End Get
        End Property

        Public ReadOnly Property I_SalSostT107T108Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostT107T108
            End Get
        End Property

        Public ReadOnly Property I_SostM_SezVII_IColumn() As System.Data.DataColumn
            Get
                Return dcI_SostM_SezVII_I
            End Get
        End Property


        Public ReadOnly Property ImpSost23_Q96Column() As System.Data.DataColumn
            Get
                Return dcImpSost23_Q96
            End Get
        End Property

        Public ReadOnly Property ImpSost23_Q97Column() As System.Data.DataColumn
            Get
                Return dcImpSost23_Q97
            End Get
        End Property

        Public ReadOnly Property I_ImpSost23_Q96Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSost23_Q96
            End Get
        End Property

        Public ReadOnly Property I_ImpSost23_Q97Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSost23_Q97
            End Get
        End Property

        Public ReadOnly Property ImpSostQ92Sup3_2Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ92Sup3_2
            End Get
        End Property

        Public ReadOnly Property ImpSostQ93Sup3_2Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ93Sup3_2
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ92Sup3_2Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ92Sup3_2
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ93Sup3_2Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ93Sup3_2
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property


#End Region

        ''' <summary>
        ''' Rows.Count includes rows marked Deleted until AcceptChanges runs, so this is not the
        ''' number of live rows. Reading a field of such a row through Item throws
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The index is zero-based; an index outside 0 to Count - 1 throws rather than returning
        ''' Nothing. The cast holds because NewRowFromBuilder makes every row of this table a
        ''' _750_035Row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_035Row
            Get
                Return DirectCast(Rows(index), _750_035Row)
            End Get
        End Property

        ''' <summary>
        ''' The copy has the same columns and constraints as this table but none of bridator rows.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_035DataTable = DirectCast(MyBase.Clone, _750_035DataTable)
            ' InitVars runs on the copy so that the dc fields read by every ...Column property and
            ' row accessor are set for that instance. It has to follow MyBase.Clone, because the
            ' copy's columns exist only once the clone has been made.
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The new row is detached. It has the table's columns and default values, but it is not in
        ''' Rows, is not counted, and is not found by FindByKey until it is passed to
        ''' Add_750_035Row.
        ''' </summary>
        Public Function New_750_035Row() As _750_035Row
            Return DirectCast(MyBase.NewRow, _750_035Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out at once instead of marking it Deleted. No deletion is left
        ''' among the pending changes for a later save to apply; the row's own Delete is the call
        ''' that keeps such a record.
        ''' </summary>
        Public Sub Remove_750_035Row(ByVal row As _750_035Row)
            Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' The row must come from New_750_035Row on this table and must not already be in Rows.
        ''' Rows.Add throws for a row of another table or one already added, and also throws when
        ''' the table's constraints reject bridator values, leaving the table unchanged. An added row
        ''' stays in the Added state until changes are accepted.
        ''' </summary>
        Public Sub Add_750_035Row(ByVal row As _750_035Row)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the DataRow objects typed as Object, including rows marked Deleted, so
        ''' callers cast each item to _750_035Row. Adding or removing rows while the enumeration is
        ''' running throws InvalidOperationException on the next step.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Every row the table creates goes through here, whether through NewRow, importing or
        ''' loading data. This is what keeps the DirectCast calls in Item, New_750_035Row and
        ''' FindByKey from throwing InvalidCastException.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_035Row(builder)
        End Function

        ''' <summary>
        ''' DataTable uses this type when it builds typed row arrays, so it has to match the class
        ''' returned by NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_035Row)
        End Function

        ''' <summary>
        ''' Rows.Find matches the array against the table's primary key by position, so the key must
        ''' be exactly ChiavePadre, ChiaveCustom and Sys_NumArc in that order. With no primary key
        ''' it throws MissingPrimaryKeyException, and with a key of a different length it throws
        ''' ArgumentException. A miss returns Nothing, which DirectCast passes through, so the
        ''' result needs a check before use.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_035Row
            Return DirectCast(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_035Row)
        End Function

    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Friend, so rows are made only through the table's NewRowFromBuilder. The cast cannot
        ''' fail there, because the builder passed in comes from a _750_035DataTable.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_035 = DirectCast(Me.Table, _750_035DataTable)
        End Sub

        ''' <summary>
        ''' Each accessor below reads and writes the current value through the table's column
        ''' property, and passes the column name on to the base-class helpers. On a row marked
        ''' Deleted, the indexer throws DeletedRowInaccessibleException before any helper runs.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.FLAGColumn), Me.dt750_035.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.FLAGColumn), value, Me.dt750_035.FLAGColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DatVar and OraVar are held as String. Nothing here checks the text's format before it is
        ''' handed to SetField.
        ''' </summary>
        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.DatVarColumn), Me.dt750_035.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.DatVarColumn), value, Me.dt750_035.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.OraVarColumn), Me.dt750_035.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.OraVarColumn), value, Me.dt750_035.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.FlagEditColumn), Me.dt750_035.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.FlagEditColumn), value, Me.dt750_035.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' FindByKey looks a row up by ChiavePadre together with ChiaveCustom and Sys_NumArc.
        ''' Changing one of them on a row already in the table changes which key finds it. If these
        ''' columns form the primary key, a change that duplicates another row's key is rejected by
        ''' the table.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.ChiavePadreColumn), Me.dt750_035.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.ChiavePadreColumn), value, Me.dt750_035.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.ChiaveCustomColumn), Me.dt750_035.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.ChiaveCustomColumn), value, Me.dt750_035.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property DicOrig() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.DicOrigColumn), Me.dt750_035.DicOrigColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.DicOrigColumn), value, Me.dt750_035.DicOrigColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Calc_X is a Short whose only accepted codes are 0 and 1; the getter goes through
        ''' GetFieldShort, and the setter checks the code first.
        ''' </summary>
        Public Property Calc_X() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_035.Calc_XColumn), Me.dt750_035.Calc_XColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The test is a substring search in "0|1", not a list lookup. 0 gives "0" and 1
                ' gives "1", both found; 10 gives "10", -1 gives "-1" and 2 gives "2", none found.
                ' Extending the string keeps that substring effect: with "0|1|12", both 2 and 12
                ' would pass.
                If Not "0|1".Contains(value.ToString) Then
                    ' A rejected value shows a modal message box and leaves the stored Calc_X
                    ' unchanged. No exception reaches the caller, so code that sets this property
                    ' cannot tell from the call itself that the value was refused.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_X della tabella 750_035", value.ToString))
                    Exit Property
                End If
                ' This runs only after the check, so this setter never writes a value other than 0
                ' or 1 to the column.
                Me.SetField(Me(Me.dt750_035.Calc_XColumn), value, Me.dt750_035.Calc_XColumn.ColumnName)
            End Set
        End Property

        Public Property DatPre() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.DatPreColumn), Me.dt750_035.DatPreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.DatPreColumn), value, Me.dt750_035.DatPreColumn.ColumnName)
            End Set
        End Property

        Public Property DataVer() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.DataVerColumn), Me.dt750_035.DataVerColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.DataVerColumn), value, Me.dt750_035.DataVerColumn.ColumnName)
            End Set
        End Property

        Public Property NumVer() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.NumVerColumn), Me.dt750_035.NumVerColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.NumVerColumn), value, Me.dt750_035.NumVerColumn.ColumnName)
            End Set
        End Property


    End Class

End Class
