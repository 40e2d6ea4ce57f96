Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_035
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_035DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase

        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed table for section 750_035. Each column property only hands out the column field of
        ''' this instance and holds no logic of bridator own. The typed row properties and FindByKey
        ''' reach their columns through these properties. A column renamed or dropped here has to be
        ''' changed in the matching row property as well, or that property fails on first access
        ''' rather than at build time.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return dcFLAG
            End Get
        End Property
        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return dcDatVar
            End Get
        End Property
        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return dcOraVar
            End Get
        End Property
        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property
        ''' <summary>
        ''' ChiavePadre and ChiaveCustom are the first two values FindByKey passes to Rows.Find, in
        ''' this order.
        ''' </summary>
        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return dcChiavePadre
            End Get
        End Property
        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property
        Public ReadOnly Property DicOrigColumn() As DataColumn
            Get
                Return dcDicOrig
            End Get
        End Property
        Public ReadOnly Property Calc_XColumn() As DataColumn
            Get
                Return dcCalc_X
            End Get
        End Property
        Public ReadOnly Property DatPreColumn() As DataColumn
            Get
                Return dcDatPre
            End Get
        End Property
        Public ReadOnly Property DataVerColumn() As DataColumn
            Get
                Return dcDataVer
            End Get
        End Property
        Public ReadOnly Property NumVerColumn() As DataColumn
            Get
                Return dcNumVer
            End Get
        End Property
        Public ReadOnly Property SalIrapColumn() As DataColumn
            Get
                Return dcSalIrap
            End Get
        End Property
        Public ReadOnly Property Acc1IrapColumn() As DataColumn
            Get
                Return dcAcc1Irap
            End Get
        End Property
        Public ReadOnly Property Acc2IrapColumn() As DataColumn
            Get
                Return dcAcc2Irap
            End Get
        End Property
        Public ReadOnly Property ImpSostQ49Column() As DataColumn
            Get
                Return dcImpSostQ49
            End Get
        End Property
        Public ReadOnly Property Acc1EticaColumn() As DataColumn
            Get
                Return dcAcc1Etica
            End Get
        End Property
        Public ReadOnly Property DirCamPrincColumn() As DataColumn
            Get
                Return dcDirCamPrinc
            End Get
        End Property
        Public ReadOnly Property DirCamUniLocColumn() As DataColumn
            Get
                Return dcDirCamUniLoc
            End Get
        End Property
        Public ReadOnly Property DirCamTotColumn() As DataColumn
            Get
                Return dcDirCamTot
            End Get
        End Property
        Public ReadOnly Property IvaStuEColumn() As DataColumn
            Get
                Return dcIvaStuE
            End Get
        End Property
        Public ReadOnly Property IvaStuFColumn() As DataColumn
            Get
                Return dcIvaStuF
            End Get
        End Property
        Public ReadOnly Property IvaStuGColumn() As DataColumn
            Get
                Return dcIvaStuG
            End Get
        End Property
        Public ReadOnly Property IvaStuColumn() As DataColumn
            Get
                Return dcIvaStu
            End Get
        End Property
        Public ReadOnly Property SalSostQ8Column() As DataColumn
            Get
                Return dcSalSostQ8
            End Get
        End Property
        Public ReadOnly Property ImpSostQ14Column() As DataColumn
            Get
                Return dcImpSostQ14
            End Get
        End Property
        Public ReadOnly Property ImpSostQ19Column() As DataColumn
            Get
                Return dcImpSostQ19
            End Get
        End Property
        Public ReadOnly Property ImpSostQ24Column() As DataColumn
            Get
                Return dcImpSostQ24
            End Get
        End Property
        Public ReadOnly Property ImpSostQ25c4Column() As DataColumn
            Get
                Return dcImpSostQ25c4
            End Get
        End Property
        Public ReadOnly Property ImpSostQ25c6Column() As DataColumn
            Get
                Return dcImpSostQ25c6
            End Get
        End Property
        Public ReadOnly Property ImpSostQ28Column() As DataColumn
            Get
                Return dcImpSostQ28
            End Get
        End Property
        Public ReadOnly Property ImpSostQ69_1Column() As DataColumn
            Get
                Return dcImpSostQ69_1
            End Get
        End Property
        Public ReadOnly Property ImpSosNoleggioColumn() As DataColumn
            Get
                Return dcImpSosNoleggio
            End Get
        End Property
        Public ReadOnly Property ImpSostQ92Column() As DataColumn
            Get
                Return dcImpSostQ92
            End Get
        End Property
        Public ReadOnly Property ImpSostQ93Column() As DataColumn
            Get
                Return dcImpSostQ93
            End Get
        End Property
        Public ReadOnly Property SalSostT10Column() As DataColumn
            Get
                Return dcSalSostT10
            End Get
        End Property
        Public ReadOnly Property SalSostT29Column() As DataColumn
            Get
                Return dcSalSostT29
            End Get
        End Property
        Public ReadOnly Property SalSostT105T106Column() As DataColumn
            Get
                Return dcSalSostT105T106
            End Get
        End Property
        Public ReadOnly Property SalSostM17Column() As DataColumn
            Get
                Return dcSalSostM17
            End Get
        End Property
        Public ReadOnly Property SalSostM18Column() As DataColumn
            Get
                Return dcSalSostM18
            End Get
        End Property
        Public ReadOnly Property SostM_SezVIIColumn() As DataColumn
            Get
                Return dcSostM_SezVII
            End Get
        End Property
        Public ReadOnly Property TotSaldoColumn() As DataColumn
            Get
                Return dcTotSaldo
            End Get
        End Property
        Public ReadOnly Property Acc2EticaColumn() As DataColumn
            Get
                Return dcAcc2Etica
            End Get
        End Property
        Public ReadOnly Property Acc2IVAFEColumn() As DataColumn
            Get
                Return dcAcc2IVAFE
            End Get
        End Property
        Public ReadOnly Property Acc2IVIEColumn() As DataColumn
            Get
                Return dcAcc2IVIE
            End Get
        End Property
        Public ReadOnly Property Tot2AccColumn() As DataColumn
            Get
                Return dcTot2Acc
            End Get
        End Property
        Public ReadOnly Property DirCamVersSedeColumn() As DataColumn
            Get
                Return dcDirCamVersSede
            End Get
        End Property
        Public ReadOnly Property I_SalIrapColumn() As DataColumn
            Get
                Return dcI_SalIrap
            End Get
        End Property
        Public ReadOnly Property I_Acc1IrapColumn() As DataColumn
            Get
                Return dcI_Acc1Irap
            End Get
        End Property
        Public ReadOnly Property I_Acc2IrapColumn() As DataColumn
            Get
                Return dcI_Acc2Irap
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ49Column() As DataColumn
            Get
                Return dcI_ImpSostQ49
            End Get
        End Property
        Public ReadOnly Property I_Acc1EticaColumn() As DataColumn
            Get
                Return dcI_Acc1Etica
            End Get
        End Property
        Public ReadOnly Property I_DirCamPrincColumn() As DataColumn
            Get
                Return dcI_DirCamPrinc
            End Get
        End Property
        Public ReadOnly Property I_DirCamUniLocColumn() As DataColumn
            Get
                Return dcI_DirCamUniLoc
            End Get
        End Property
        Public ReadOnly Property I_DirCamTotColumn() As DataColumn
            Get
                Return dcI_DirCamTot
            End Get
        End Property
        Public ReadOnly Property I_IvaStuEColumn() As DataColumn
            Get
                Return dcI_IvaStuE
            End Get
        End Property
        Public ReadOnly Property I_IvaStuFColumn() As DataColumn
            Get
                Return dcI_IvaStuF
            End Get
        End Property
        Public ReadOnly Property I_IvaStuGColumn() As DataColumn
            Get
                Return dcI_IvaStuG
            End Get
        End Property
        Public ReadOnly Property I_IvaStuColumn() As DataColumn
            Get
                Return dcI_IvaStu
            End Get
        End Property
        Public ReadOnly Property I_SalSostQ8Column() As DataColumn
            Get
                Return dcI_SalSostQ8
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ14Column() As DataColumn
            Get
                Return dcI_ImpSostQ14
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ19Column() As DataColumn
            Get
                Return dcI_ImpSostQ19
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ24Column() As DataColumn
            Get
                Return dcI_ImpSostQ24
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ25c4Column() As DataColumn
            Get
                Return dcI_ImpSostQ25c4
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ25c6Column() As DataColumn
            Get
                Return dcI_ImpSostQ25c6
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ28Column() As DataColumn
            Get
                Return dcI_ImpSostQ28
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ69_1Column() As DataColumn
            Get
                Return dcI_ImpSostQ69_1
            End Get
        End Property
        Public ReadOnly Property I_ImpSosNoleggioColumn() As DataColumn
            Get
                Return dcI_ImpSosNoleggio
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ92Column() As DataColumn
            Get
                Return dcI_ImpSostQ92
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ93Column() As DataColumn
            Get
                Return dcI_ImpSostQ93
            End Get
        End Property
        Public ReadOnly Property I_SalSostT10Column() As DataColumn
            Get
                Return dcI_SalSostT10
            End Get
        End Property
        Public ReadOnly Property I_SalSostT29Column() As DataColumn
            Get
                Return dcI_SalSostT29
            End Get
        End Property
        Public ReadOnly Property I_SalSostT105T106Column() As DataColumn
            Get
                Return dcI_SalSostT105T106
            End Get
        End Property
        Public ReadOnly Property I_SalSostM17Column() As DataColumn
            Get
                Return dcI_SalSostM17
            End Get
        End Property
        Public ReadOnly Property I_SalSostM18Column() As DataColumn
            Get
                Return dcI_SalSostM18
            End Get
        End Property
        Public ReadOnly Property I_SostM_SezVIIColumn() As DataColumn
            Get
                Return dcI_SostM_SezVII
            End Get
        End Property
        Public ReadOnly Property I_EccVers09Column() As DataColumn
            Get
                Return dcI_EccVers09
            End Get
        End Property
        Public ReadOnly Property I_EccVersVSColumn() As DataColumn
            Get
                Return dcI_EccVersVS
            End Get
        End Property
        Public ReadOnly Property I_EccVersTSColumn() As DataColumn
            Get
                Return dcI_EccVersTS
            End Get
        End Property
        Public ReadOnly Property I_EccVers50Column() As DataColumn
            Get
                Return dcI_EccVers50
            End Get
        End Property
        Public ReadOnly Property I_TotSaldoColumn() As DataColumn
            Get
                Return dcI_TotSaldo
            End Get
        End Property
        Public ReadOnly Property I_Acc2EticaColumn() As DataColumn
            Get
                Return dcI_Acc2Etica
            End Get
        End Property
        Public ReadOnly Property I_Acc2IVAFEColumn() As DataColumn
            Get
                Return dcI_Acc2IVAFE
            End Get
        End Property
        Public ReadOnly Property I_Acc2IVIEColumn() As DataColumn
            Get
                Return dcI_Acc2IVIE
            End Get
        End Property
        Public ReadOnly Property I_Tot2AccColumn() As DataColumn
            Get
                Return dcI_Tot2Acc
            End Get
        End Property
        Public ReadOnly Property I_DirCamVersSedeColumn() As DataColumn
            Get
                Return dcI_DirCamVersSede
            End Get
        End Property
        Public ReadOnly Property Irap_CompColumn() As DataColumn
            Get
                Return dcIrap_Comp
            End Get
        End Property
        Public ReadOnly Property T_CompColumn() As DataColumn
            Get
                Return dcT_Comp
            End Get
        End Property
        Public ReadOnly Property TSez7_CompColumn() As DataColumn
            Get
                Return dcTSez7_Comp
            End Get
        End Property
        Public ReadOnly Property MSez7_CompColumn() As DataColumn
            Get
                Return dcMSez7_Comp
            End Get
        End Property
        Public ReadOnly Property QSez3_CompColumn() As DataColumn
            Get
                Return dcQSez3_Comp
            End Get
        End Property
        Public ReadOnly Property QSez4_CompColumn() As DataColumn
            Get
                Return dcQSez4_Comp
            End Get
        End Property
        Public ReadOnly Property QSez6A_CompColumn() As DataColumn
            Get
                Return dcQSez6A_Comp
            End Get
        End Property
        Public ReadOnly Property QSez6BQ25c4_CompColumn() As DataColumn
            Get
                Return dcQSez6BQ25c4_Comp
            End Get
        End Property
        Public ReadOnly Property QSez6BQ25c6_CompColumn() As DataColumn
            Get
                Return dcQSez6BQ25c6_Comp
            End Get
        End Property
        Public ReadOnly Property QSez6BQ28_CompColumn() As DataColumn
            Get
                Return dcQSez6BQ28_Comp
            End Get
        End Property
        Public ReadOnly Property Etica_CompColumn() As DataColumn
            Get
                Return dcEtica_Comp
            End Get
        End Property
        Public ReadOnly Property QSez20_CompColumn() As DataColumn
            Get
                Return dcQSez20_Comp
            End Get
        End Property
        Public ReadOnly Property QSez23ABColumn() As DataColumn
            Get
                Return dcQSez23AB
            End Get
        End Property
        Public ReadOnly Property QSez23CColumn() As DataColumn
            Get
                Return dcQSez23C
            End Get
        End Property
        Public ReadOnly Property Ecc_CompColumn() As DataColumn
            Get
                Return dcEcc_Comp
            End Get
        End Property
        Public ReadOnly Property I_Irap_CompColumn() As DataColumn
            Get
                Return dcI_Irap_Comp
            End Get
        End Property
        Public ReadOnly Property I_T_CompColumn() As DataColumn
            Get
                Return dcI_T_Comp
            End Get
        End Property
        Public ReadOnly Property I_TSez7_CompColumn() As DataColumn
            Get
                Return dcI_TSez7_Comp
            End Get
        End Property
        Public ReadOnly Property I_MSez7_CompColumn() As DataColumn
            Get
                Return dcI_MSez7_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez3_CompColumn() As DataColumn
            Get
                Return dcI_QSez3_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez4_CompColumn() As DataColumn
            Get
                Return dcI_QSez4_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez6A_CompColumn() As DataColumn
            Get
                Return dcI_QSez6A_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez6BQ25c4_CompColumn() As DataColumn
            Get
                Return dcI_QSez6BQ25c4_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez6BQ25c6_CompColumn() As DataColumn
            Get
                Return dcI_QSez6BQ25c6_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez6BQ28_CompColumn() As DataColumn
            Get
                Return dcI_QSez6BQ28_Comp
            End Get
        End Property
        Public ReadOnly Property I_Etica_CompColumn() As DataColumn
            Get
                Return dcI_Etica_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez20_CompColumn() As DataColumn
            Get
                Return dcI_QSez20_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez23ABColumn() As DataColumn
            Get
                Return dcI_QSez23AB
            End Get
        End Property
        Public ReadOnly Property I_QSez23CColumn() As DataColumn
            Get
                Return dcI_QSez23C
            End Get
        End Property
        Public ReadOnly Property I_Ecc_CompColumn() As DataColumn
            Get
                Return dcI_Ecc_Comp
            End Get
        End Property
        Public ReadOnly Property SalIVAFEColumn() As DataColumn
            Get
                Return dcSalIVAFE
            End Get
        End Property
        Public ReadOnly Property Acc1IVAFEColumn() As DataColumn
            Get
                Return dcAcc1IVAFE
            End Get
        End Property
        Public ReadOnly Property SalIVIEColumn() As DataColumn
            Get
                Return dcSalIVIE
            End Get
        End Property
        Public ReadOnly Property Acc1IVIEColumn() As DataColumn
            Get
                Return dcAcc1IVIE
            End Get
        End Property
        Public ReadOnly Property QSez24Q102Column() As DataColumn
            Get
                Return dcQSez24Q102
            End Get
        End Property
        Public ReadOnly Property IVAFE_CompColumn() As DataColumn
            Get
                Return dcIVAFE_Comp
            End Get
        End Property
        Public ReadOnly Property IVIE_CompColumn() As DataColumn
            Get
                Return dcIVIE_Comp
            End Get
        End Property
        Public ReadOnly Property I_SalIVAFEColumn() As DataColumn
            Get
                Return dcI_SalIVAFE
            End Get
        End Property
        Public ReadOnly Property I_Acc1IVAFEColumn() As DataColumn
            Get
                Return dcI_Acc1IVAFE
            End Get
        End Property
        Public ReadOnly Property I_SalIVIEColumn() As DataColumn
            Get
                Return dcI_SalIVIE
            End Get
        End Property
        Public ReadOnly Property I_Acc1IVIEColumn() As DataColumn
            Get
                Return dcI_Acc1IVIE
            End Get
        End Property
        Public ReadOnly Property I_QSez24Q102Column() As DataColumn
            Get
                Return dcI_QSez24Q102
            End Get
        End Property
        Public ReadOnly Property I_IVAFE_CompColumn() As DataColumn
            Get
                Return dcI_IVAFE_Comp
            End Get
        End Property
        Public ReadOnly Property I_IVIE_CompColumn() As DataColumn
            Get
                Return dcI_IVIE_Comp
            End Get
        End Property
        Public ReadOnly Property X2CompColumn() As DataColumn
            Get
                Return dcX2Comp
            End Get
        End Property
        Public ReadOnly Property X4CompColumn() As DataColumn
            Get
                Return dcX4Comp
            End Get
        End Property
        Public ReadOnly Property X20CompColumn() As DataColumn
            Get
                Return dcX20Comp
            End Get
        End Property
        Public ReadOnly Property X23CompColumn() As DataColumn
            Get
                Return dcX23Comp
            End Get
        End Property
        Public ReadOnly Property I_X2CompColumn() As DataColumn
            Get
                Return dcI_X2Comp
            End Get
        End Property
        Public ReadOnly Property I_X20CompColumn() As DataColumn
            Get
                Return dcI_X20Comp
            End Get
        End Property
        Public ReadOnly Property I_X23CompColumn() As DataColumn
            Get
                Return dcI_X23Comp
            End Get
        End Property
        Public ReadOnly Property I_X4CompColumn() As DataColumn
            Get
                Return dcI_X4Comp
            End Get
        End Property
        Public ReadOnly Property ImpSostQ96Column() As DataColumn
            Get
                Return dcImpSostQ96
            End Get
        End Property
        Public ReadOnly Property ImpSostQ97Column() As DataColumn
            Get
                Return dcImpSostQ97
            End Get
        End Property
        Public ReadOnly Property ImpSostQ101_1Column() As DataColumn
            Get
                Return dcImpSostQ101_1
            End Get
        End Property
        Public ReadOnly Property ImpSostQ101_2Column() As DataColumn
            Get
                Return dcImpSostQ101_2
            End Get
        End Property
        Public ReadOnly Property ImpSostQ105Column() As DataColumn
            Get
                Return dcImpSostQ105
            End Get
        End Property
        Public ReadOnly Property SalSostT39Column() As DataColumn
            Get
                Return dcSalSostT39
            End Get
        End Property
        Public ReadOnly Property SalSostT105T106_IIColumn() As DataColumn
            Get
                Return dcSalSostT105T106_II
            End Get
        End Property
        Public ReadOnly Property SalSostT107T108Column() As DataColumn
            Get
                Return dcSalSostT107T108
            End Get
        End Property
        Public ReadOnly Property SostM_SezVII_IColumn() As DataColumn
            Get
                Return dcSostM_SezVII_I
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ96Column() As DataColumn
            Get
                Return dcI_ImpSostQ96
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ97Column() As DataColumn
            Get
                Return dcI_ImpSostQ97
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ101_1Column() As DataColumn
            Get
                Return dcI_ImpSostQ101_1
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ101_2Column() As DataColumn
            Get
                Return dcI_ImpSostQ101_2
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ105Column() As DataColumn
            Get
                Return dcI_ImpSostQ105
            End Get
        End Property
        Public ReadOnly Property I_SalSostT39Column() As DataColumn
            Get
                Return dcI_SalSostT39
            End Get
        End Property
        Public ReadOnly Property I_SalSostT105T106_IIColumn() As DataColumn
            Get
                Return dcI_SalSostT105T106_II
            End Get
        End Property
        Public ReadOnly Property I_SalSostT107T108Column() As DataColumn
            Get
                Return dcI_SalSostT107T108
            End Get
        End Property
        Public ReadOnly Property I_SostM_SezVII_IColumn() As DataColumn
            Get
                Return dcI_SostM_SezVII_I
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q96Column() As DataColumn
            Get
                Return dcImpSost23_Q96
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q97Column() As DataColumn
            Get
                Return dcImpSost23_Q97
            End Get
        End Property
        Public ReadOnly Property I_ImpSost23_Q96Column() As DataColumn
            Get
                Return dcI_ImpSost23_Q96
            End Get
        End Property
        Public ReadOnly Property I_ImpSost23_Q97Column() As DataColumn
            Get
                Return dcI_ImpSost23_Q97
            End Get
        End Property
        Public ReadOnly Property ImpSostQ92Sup3_2Column() As DataColumn
            Get
                Return dcImpSostQ92Sup3_2
            End Get
        End Property
        Public ReadOnly Property ImpSostQ93Sup3_2Column() As DataColumn
            Get
                Return dcImpSostQ93Sup3_2
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ92Sup3_2Column() As DataColumn
            Get
                Return dcI_ImpSostQ92Sup3_2
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ93Sup3_2Column() As DataColumn
            Get
                Return dcI_ImpSostQ93Sup3_2
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc is the third value FindByKey passes to Rows.Find, after ChiavePadre and
        ''' ChiaveCustom.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property
        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property


        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every row in the collection, including rows marked Deleted that have not
                ' yet been accepted. It can therefore be larger than the number of rows a user
                ' still sees.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_035Row
            Get
                ' The index runs from 0 to Count - 1. Outside that range DataRowCollection throws
                ' IndexOutOfRangeException. Rows marked Deleted are still returned here until
                ' AcceptChanges removes them, and reading their current values through the typed
                ' properties then raises an error.
                Return DirectCast(Rows(index), _750_035Row)
            End Get
        End Property
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_035DataTable = CType(MyBase.Clone(), _750_035DataTable)
            ' MyBase.Clone creates a new instance of this same table type with the schema but no
            ' rows, which is why the CType succeeds. InitVars then runs on that instance so bridator
            ' column fields are set up for the clone's own columns. Typed row accessors on the
            ' clone read columns through those fields, so this call must follow MyBase.Clone and
            ' come before the clone is used.
            cln.InitVars()
            Return cln
        End Function
        Public Function New_750_035Row() As _750_035Row
            ' The returned row is Detached. Filling bridator fields does not put it in the table; it
            ' only appears in Rows and in Count after Add_750_035Row.
            Return CType(Me.NewRow(), _750_035Row)
        End Function
        Public Sub Remove_750_035Row(ByVal row As _750_035Row)
            ' Rows.Remove takes the row out at once and leaves it Detached. Unlike the row's
            ' Delete method, it leaves no Deleted row behind, so a data adapter has nothing to
            ' send to the database for it. Use Delete on the row when the removal has to reach
            ' storage.
            Me.Rows.Remove(row)
        End Sub
        Public Sub Add_750_035Row(ByVal row As _750_035Row)
            ' The row must have been created by this table, for example with New_750_035Row, and
            ' must not be in the collection already. Otherwise Rows.Add throws ArgumentException.
            ' A row whose key values repeat an existing row's primary key is refused with
            ' ConstraintException.
            Me.Rows.Add(row)
        End Sub
        Public Shadows Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' For Each over the table walks bridator Rows collection in collection order and yields
            ' each item as Object. Cast to _750_035Row before using typed members, and expect
            ' Deleted rows to be yielded as well.
            Return Me.Rows.GetEnumerator()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' Every row this table creates comes through here, whether from NewRow, from a fill or
            ' from an import. That is what lets Item use DirectCast and New_750_035Row use CType
            ' to the typed row without failing.
            Return New _750_035Row(builder)
        End Function
        Protected Overrides Function GetRowType() As Type
            ' Reports the row type to ADO.NET for this table. It has to name the same class that
            ' NewRowFromBuilder constructs, or the two will disagree about the rows this table
            ' holds.
            Return GetType(_750_035Row)
        End Function
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_035Row
            ' Rows.Find matches the values by position against the table's primary key columns.
            ' They must therefore be given in the key's order, which this method takes to be
            ' ChiavePadre, ChiaveCustom, Sys_NumArc. Find returns Nothing when no row matches, so
            ' the result must be checked before use. It throws MissingPrimaryKeyException when the
            ' table has no primary key, and ArgumentException when the key has a different number
            ' of columns than the three values passed.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_035Row)
        End Function
    End Class

    ''' <summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Rows reach this constructor through NewRowFromBuilder, so Me.Table is a
            ' _750_035DataTable at this point. The reference is cached once here, and every typed
            ' property below reads bridator column through it instead of casting Me.Table on each
            ' access.
            Me.dt750_035 = CType(Me.Table, _750_035DataTable)

        End Sub

        Public Property FLAG() As String
            Get
                ' Each typed property passes the column's own ColumnName to the base helpers
                ' alongside the value. The name therefore follows the column if it is renamed, and
                ' no string literal here has to change with it.
                Return Me.GetFieldString(Me(dt750_035.FLAGColumn), dt750_035.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.FLAGColumn), Value, dt750_035.FLAGColumn.ColumnName)
            End Set
        End Property
        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.DatVarColumn), dt750_035.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.DatVarColumn), Value, dt750_035.DatVarColumn.ColumnName)
            End Set
        End Property
        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.OraVarColumn), dt750_035.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.OraVarColumn), Value, dt750_035.OraVarColumn.ColumnName)
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.FlagEditColumn), dt750_035.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.FlagEditColumn), Value, dt750_035.FlagEditColumn.ColumnName)
            End Set
        End Property
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.ChiavePadreColumn), dt750_035.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.ChiavePadreColumn), Value, dt750_035.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.ChiaveCustomColumn), dt750_035.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.ChiaveCustomColumn), Value, dt750_035.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        Public Property DicOrig() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.DicOrigColumn), dt750_035.DicOrigColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.DicOrigColumn), Value, dt750_035.DicOrigColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Calc_X is the only property in this row class that checks bridator value; the others pass any
        ''' string to SetField as is. The check lives in the setter alone. Writing through the
        ''' column indexer or loading data into the table bypasses it, and the getter returns
        ''' whatever is stored, even outside 0 and 1.
        ''' </summary>
        Public Property Calc_X() As Short
            Get
                ' The getter performs no range check; only the setter below restricts the value.
                Return Me.GetFieldShort(Me(dt750_035.Calc_XColumn), dt750_035.Calc_XColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The allowed values are held as text and matched with String.Contains, so this is
                ' a substring test on Value.ToString, not a lookup in a list. With "0|1" it
                ' accepts exactly 0 and 1. For example, 10 renders as "10", which does not occur
                ' in "0|1", and -1 renders as "-1", which does not occur either. If entries are
                ' ever added to this string, each one has to be checked so that bridator text does not
                ' appear inside another entry. Otherwise values that were never listed would pass.
                If Not "0|1".Contains(Value.ToString) Then
                    ' The message is shown modally, and the setter then returns without raising
                    ' anything. A caller therefore cannot tell from the assignment alone that the
                    ' value was refused; it has to read Calc_X back if it needs to know.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_X della tabella 750_035", Value.ToString))
                    ' Leaving here skips SetField below. A refused value never reaches the row,
                    ' and whatever Calc_X held before, including a null, stays as it was. Nothing
                    ' touches the row, so bridator RowState does not change either.
                    Exit Property
                End If

                ' The check has to stay before this call. Placed after it, the refused value would
                ' already be stored by the time the message appears.
                Me.SetField(Me(dt750_035.Calc_XColumn), Value, dt750_035.Calc_XColumn.ColumnName)
            End Set
        End Property
        Public Property DatPre() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.DatPreColumn), dt750_035.DatPreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.DatPreColumn), Value, dt750_035.DatPreColumn.ColumnName)
            End Set
        End Property
        Public Property DataVer() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.DataVerColumn), dt750_035.DataVerColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.DataVerColumn), Value, dt750_035.DataVerColumn.ColumnName)
            End Set
        End Property
        Public Property NumVer() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.NumVerColumn), dt750_035.NumVerColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.NumVerColumn), Value, dt750_035.NumVerColumn.ColumnName)
            End Set
        End Property


    End Class


End Class
