Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_015
    Inherits DataSetBase

#Region "Tabella 750_015"

#Region " class _750_015DataTable "
    Partial Public Class _750_015DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' The dc fields returned by these properties are the schema's columns. Every row property
        ''' reads and writes through them, so they must refer to this table's own columns.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property
        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        Public ReadOnly Property ForzaQuadroColumn() As DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property
        Public ReadOnly Property QuadroChiusoColumn() As DataColumn
            Get
                Return Me.dcQuadroChiuso
            End Get
        End Property
        Public ReadOnly Property ConOrdColumn() As DataColumn
            Get
                Return Me.dcConOrd
            End Get
        End Property
        Public ReadOnly Property Calc_EColumn() As DataColumn
            Get
                Return Me.dcCalc_E
            End Get
        End Property
        Public ReadOnly Property E1DesAtColumn() As DataColumn
            Get
                Return Me.dcE1DesAt
            End Get
        End Property
        Public ReadOnly Property E1CodifColumn() As DataColumn
            Get
                Return Me.dcE1Codif
            End Get
        End Property
        Public ReadOnly Property E1CauseStuColumn() As DataColumn
            Get
                Return Me.dcE1CauseStu
            End Get
        End Property
        Public ReadOnly Property CodComAtColumn() As DataColumn
            Get
                Return Me.dcCodComAt
            End Get
        End Property
        Public ReadOnly Property ComAtColumn() As DataColumn
            Get
                Return Me.dcComAt
            End Get
        End Property
        Public ReadOnly Property ProAtColumn() As DataColumn
            Get
                Return Me.dcProAt
            End Get
        End Property
        Public ReadOnly Property IndAtColumn() As DataColumn
            Get
                Return Me.dcIndAt
            End Get
        End Property
        Public ReadOnly Property CapAtColumn() As DataColumn
            Get
                Return Me.dcCapAt
            End Get
        End Property
        Public ReadOnly Property Q80c1Column() As DataColumn
            Get
                Return Me.dcQ80c1
            End Get
        End Property
        Public ReadOnly Property Q80c2Column() As DataColumn
            Get
                Return Me.dcQ80c2
            End Get
        End Property
        Public ReadOnly Property AmmRitColumn() As DataColumn
            Get
                Return Me.dcAmmRit
            End Get
        End Property
        Public ReadOnly Property ReddRicColumn() As DataColumn
            Get
                Return Me.dcReddRic
            End Get
        End Property
        Public ReadOnly Property E2Column() As DataColumn
            Get
                Return Me.dcE2
            End Get
        End Property
        Public ReadOnly Property E3Column() As DataColumn
            Get
                Return Me.dcE3
            End Get
        End Property
        Public ReadOnly Property E4Column() As DataColumn
            Get
                Return Me.dcE4
            End Get
        End Property
        Public ReadOnly Property E5AltroColumn() As DataColumn
            Get
                Return Me.dcE5Altro
            End Get
        End Property
        Public ReadOnly Property E5DiCuiParColumn() As DataColumn
            Get
                Return Me.dcE5DiCuiPar
            End Get
        End Property
        Public ReadOnly Property E5Column() As DataColumn
            Get
                Return Me.dcE5
            End Get
        End Property
        Public ReadOnly Property E6Column() As DataColumn
            Get
                Return Me.dcE6
            End Get
        End Property
        Public ReadOnly Property E7QuoteAmmColumn() As DataColumn
            Get
                Return Me.dcE7QuoteAmm
            End Get
        End Property
        Public ReadOnly Property E7MaggColumn() As DataColumn
            Get
                Return Me.dcE7Magg
            End Get
        End Property
        Public ReadOnly Property E7Magg_29Column() As DataColumn
            Get
                Return Me.dcE7Magg_29
            End Get
        End Property
        Public ReadOnly Property E7c1Column() As DataColumn
            Get
                Return Me.dcE7c1
            End Get
        End Property
        Public ReadOnly Property E7Column() As DataColumn
            Get
                Return Me.dcE7
            End Get
        End Property
        Public ReadOnly Property E8CanoniColumn() As DataColumn
            Get
                Return Me.dcE8Canoni
            End Get
        End Property
        Public ReadOnly Property E8MaggColumn() As DataColumn
            Get
                Return Me.dcE8Magg
            End Get
        End Property
        Public ReadOnly Property E8Magg_29Column() As DataColumn
            Get
                Return Me.dcE8Magg_29
            End Get
        End Property
        Public ReadOnly Property E8c1Column() As DataColumn
            Get
                Return Me.dcE8c1
            End Get
        End Property
        Public ReadOnly Property E8Column() As DataColumn
            Get
                Return Me.dcE8
            End Get
        End Property
        Public ReadOnly Property E9Column() As DataColumn
            Get
                Return Me.dcE9
            End Get
        End Property
        Public ReadOnly Property E10AltreColumn() As DataColumn
            Get
                Return Me.dcE10Altre
            End Get
        End Property
        Public ReadOnly Property E10SpeDedColumn() As DataColumn
            Get
                Return Me.dcE10SpeDed
            End Get
        End Property
        Public ReadOnly Property E10AmmColumn() As DataColumn
            Get
                Return Me.dcE10Amm
            End Get
        End Property
        Public ReadOnly Property E10SpeDedFlagColumn() As DataColumn
            Get
                Return Me.dcE10SpeDedFlag
            End Get
        End Property
        Public ReadOnly Property E10Column() As DataColumn
            Get
                Return Me.dcE10
            End Get
        End Property
        Public ReadOnly Property E11CoCoCoColumn() As DataColumn
            Get
                Return Me.dcE11CoCoCo
            End Get
        End Property
        Public ReadOnly Property E11Column() As DataColumn
            Get
                Return Me.dcE11
            End Get
        End Property
        Public ReadOnly Property E12DiCuiColumn() As DataColumn
            Get
                Return Me.dcE12DiCui
            End Get
        End Property
        Public ReadOnly Property E12Column() As DataColumn
            Get
                Return Me.dcE12
            End Get
        End Property
        Public ReadOnly Property E13Column() As DataColumn
            Get
                Return Me.dcE13
            End Get
        End Property
        Public ReadOnly Property E14Column() As DataColumn
            Get
                Return Me.dcE14
            End Get
        End Property
        Public ReadOnly Property E15AltreColumn() As DataColumn
            Get
                Return Me.dcE15Altre
            End Get
        End Property
        Public ReadOnly Property E15AltreCalcColumn() As DataColumn
            Get
                Return Me.dcE15AltreCalc
            End Get
        End Property
        Public ReadOnly Property E15c1Column() As DataColumn
            Get
                Return Me.dcE15c1
            End Get
        End Property
        Public ReadOnly Property E15c2Column() As DataColumn
            Get
                Return Me.dcE15c2
            End Get
        End Property
        Public ReadOnly Property E15c3Column() As DataColumn
            Get
                Return Me.dcE15c3
            End Get
        End Property
        Public ReadOnly Property E16AlbColumn() As DataColumn
            Get
                Return Me.dcE16Alb
            End Get
        End Property
        Public ReadOnly Property E16Column() As DataColumn
            Get
                Return Me.dcE16
            End Get
        End Property
        Public ReadOnly Property E16AltreColumn() As DataColumn
            Get
                Return Me.dcE16Altre
            End Get
        End Property
        Public ReadOnly Property E16_DedColumn() As DataColumn
            Get
                Return Me.dcE16_Ded
            End Get
        End Property
        Public ReadOnly Property E17NumIns_RO_IIColumn() As DataColumn
            Get
                Return Me.dcE17NumIns_RO_II
            End Get
        End Property
        Public ReadOnly Property E17Column() As DataColumn
            Get
                Return Me.dcE17
            End Get
        End Property
        Public ReadOnly Property E17AlbManColumn() As DataColumn
            Get
                Return Me.dcE17AlbMan
            End Get
        End Property
        Public ReadOnly Property E17ServManColumn() As DataColumn
            Get
                Return Me.dcE17ServMan
            End Get
        End Property
        Public ReadOnly Property E17AlbColumn() As DataColumn
            Get
                Return Me.dcE17Alb
            End Get
        End Property
        Public ReadOnly Property E17AltreColumn() As DataColumn
            Get
                Return Me.dcE17Altre
            End Get
        End Property
        Public ReadOnly Property E17ServColumn() As DataColumn
            Get
                Return Me.dcE17Serv
            End Get
        End Property
        Public ReadOnly Property E17_DedColumn() As DataColumn
            Get
                Return Me.dcE17_Ded
            End Get
        End Property
        Public ReadOnly Property E18Column() As DataColumn
            Get
                Return Me.dcE18
            End Get
        End Property
        Public ReadOnly Property E19CostiCarbColumn() As DataColumn
            Get
                Return Me.dcE19CostiCarb
            End Get
        End Property
        Public ReadOnly Property E19AltreColumn() As DataColumn
            Get
                Return Me.dcE19Altre
            End Get
        End Property
        Public ReadOnly Property E19FlagColumn() As DataColumn
            Get
                Return Me.dcE19Flag
            End Get
        End Property
        Public ReadOnly Property E19c1Column() As DataColumn
            Get
                Return Me.dcE19c1
            End Get
        End Property
        Public ReadOnly Property E19Flagc2Column() As DataColumn
            Get
                Return Me.dcE19Flagc2
            End Get
        End Property
        Public ReadOnly Property E19c2Column() As DataColumn
            Get
                Return Me.dcE19c2
            End Get
        End Property
        Public ReadOnly Property E19c3Column() As DataColumn
            Get
                Return Me.dcE19c3
            End Get
        End Property
        Public ReadOnly Property E19c4Column() As DataColumn
            Get
                Return Me.dcE19c4
            End Get
        End Property
        Public ReadOnly Property E20Column() As DataColumn
            Get
                Return Me.dcE20
            End Get
        End Property
        Public ReadOnly Property E21Column() As DataColumn
            Get
                Return Me.dcE21
            End Get
        End Property
        Public ReadOnly Property E21_IresColumn() As DataColumn
            Get
                Return Me.dcE21_Ires
            End Get
        End Property
        Public ReadOnly Property MaggValColumn() As DataColumn
            Get
                Return Me.dcMaggVal
            End Get
        End Property
        Public ReadOnly Property RipE21Column() As DataColumn
            Get
                Return Me.dcRipE21
            End Get
        End Property
        Public ReadOnly Property CalcMaggValColumn() As DataColumn
            Get
                Return Me.dcCalcMaggVal
            End Get
        End Property
        Public ReadOnly Property Annota1Column() As DataColumn
            Get
                Return Me.dcAnnota1
            End Get
        End Property
        Public ReadOnly Property Annota2Column() As DataColumn
            Get
                Return Me.dcAnnota2
            End Get
        End Property
        Public ReadOnly Property Annota3Column() As DataColumn
            Get
                Return Me.dcAnnota3
            End Get
        End Property
        Public ReadOnly Property Annota4Column() As DataColumn
            Get
                Return Me.dcAnnota4
            End Get
        End Property
        Public ReadOnly Property Annota5Column() As DataColumn
            Get
                Return Me.dcAnnota5
            End Get
        End Property
        Public ReadOnly Property Annota6Column() As DataColumn
            Get
                Return Me.dcAnnota6
            End Get
        End Property
        Public ReadOnly Property C_GGPeriodo_18Column() As DataColumn
            Get
                Return Me.dcC_GGPeriodo_18
            End Get
        End Property
        Public ReadOnly Property C_GGAnnoSol_18Column() As DataColumn
            Get
                Return Me.dcC_GGAnnoSol_18
            End Get
        End Property
        Public ReadOnly Property C_GGPeriodo_19Column() As DataColumn
            Get
                Return Me.dcC_GGPeriodo_19
            End Get
        End Property
        Public ReadOnly Property C_GGAnnoSol_19Column() As DataColumn
            Get
                Return Me.dcC_GGAnnoSol_19
            End Get
        End Property
        Public ReadOnly Property C_GGPeriodo_20Column() As DataColumn
            Get
                Return Me.dcC_GGPeriodo_20
            End Get
        End Property
        Public ReadOnly Property C_GGAnnoSol_20Column() As DataColumn
            Get
                Return Me.dcC_GGAnnoSol_20
            End Get
        End Property
        Public ReadOnly Property C_GGPeriodo_21Column() As DataColumn
            Get
                Return Me.dcC_GGPeriodo_21
            End Get
        End Property
        Public ReadOnly Property C_GGAnnoSol_21Column() As DataColumn
            Get
                Return Me.dcC_GGAnnoSol_21
            End Get
        End Property
        Public ReadOnly Property C_GGPeriodo_22Column() As DataColumn
            Get
                Return Me.dcC_GGPeriodo_22
            End Get
        End Property
        Public ReadOnly Property C_GGAnnoSol_22Column() As DataColumn
            Get
                Return Me.dcC_GGAnnoSol_22
            End Get
        End Property
        Public ReadOnly Property C_GGPeriodo_23Column() As DataColumn
            Get
                Return Me.dcC_GGPeriodo_23
            End Get
        End Property
        Public ReadOnly Property C_GGAnnoSol_23Column() As DataColumn
            Get
                Return Me.dcC_GGAnnoSol_23
            End Get
        End Property
        Public ReadOnly Property C_Cos5_18Column() As DataColumn
            Get
                Return Me.dcC_Cos5_18
            End Get
        End Property
        Public ReadOnly Property C_Spe5_18Column() As DataColumn
            Get
                Return Me.dcC_Spe5_18
            End Get
        End Property
        Public ReadOnly Property C_Ded5_18Column() As DataColumn
            Get
                Return Me.dcC_Ded5_18
            End Get
        End Property
        Public ReadOnly Property C_Res5_18Column() As DataColumn
            Get
                Return Me.dcC_Res5_18
            End Get
        End Property
        Public ReadOnly Property C_Cos5_19Column() As DataColumn
            Get
                Return Me.dcC_Cos5_19
            End Get
        End Property
        Public ReadOnly Property C_Spe5_19Column() As DataColumn
            Get
                Return Me.dcC_Spe5_19
            End Get
        End Property
        Public ReadOnly Property C_Ded5_19Column() As DataColumn
            Get
                Return Me.dcC_Ded5_19
            End Get
        End Property
        Public ReadOnly Property C_Res5_19Column() As DataColumn
            Get
                Return Me.dcC_Res5_19
            End Get
        End Property
        Public ReadOnly Property C_Cos5_20Column() As DataColumn
            Get
                Return Me.dcC_Cos5_20
            End Get
        End Property
        Public ReadOnly Property C_Spe5_20Column() As DataColumn
            Get
                Return Me.dcC_Spe5_20
            End Get
        End Property
        Public ReadOnly Property C_Ded5_20Column() As DataColumn
            Get
                Return Me.dcC_Ded5_20
            End Get
        End Property
        Public ReadOnly Property C_Res5_20Column() As DataColumn
            Get
                Return Me.dcC_Res5_20
            End Get
        End Property
        Public ReadOnly Property C_Cos5_21Column() As DataColumn
            Get
                Return Me.dcC_Cos5_21
            End Get
        End Property
        Public ReadOnly Property C_Spe5_21Column() As DataColumn
            Get
                Return Me.dcC_Spe5_21
            End Get
        End Property
        Public ReadOnly Property C_Ded5_21Column() As DataColumn
            Get
                Return Me.dcC_Ded5_21
            End Get
        End Property
        Public ReadOnly Property C_Res5_21Column() As DataColumn
            Get
                Return Me.dcC_Res5_21
            End Get
        End Property
        Public ReadOnly Property C_Cos5_22Column() As DataColumn
            Get
                Return Me.dcC_Cos5_22
            End Get
        End Property
        Public ReadOnly Property C_Spe5_22Column() As DataColumn
            Get
                Return Me.dcC_Spe5_22
            End Get
        End Property
        Public ReadOnly Property C_Ded5_22Column() As DataColumn
            Get
                Return Me.dcC_Ded5_22
            End Get
        End Property
        Public ReadOnly Property C_Res5_22Column() As DataColumn
            Get
                Return Me.dcC_Res5_22
            End Get
        End Property
        Public ReadOnly Property C_Cos5_23Column() As DataColumn
            Get
                Return Me.dcC_Cos5_23
            End Get
        End Property
        Public ReadOnly Property C_Spe5_23Column() As DataColumn
            Get
                Return Me.dcC_Spe5_23
            End Get
        End Property
        Public ReadOnly Property C_Ded5_23Column() As DataColumn
            Get
                Return Me.dcC_Ded5_23
            End Get
        End Property
        Public ReadOnly Property C_Res5_23Column() As DataColumn
            Get
                Return Me.dcC_Res5_23
            End Get
        End Property
        Public ReadOnly Property Calc_C_19Column() As DataColumn
            Get
                Return Me.dcCalc_C_19
            End Get
        End Property
        Public ReadOnly Property Calc_C_20Column() As DataColumn
            Get
                Return Me.dcCalc_C_20
            End Get
        End Property
        Public ReadOnly Property Calc_C_21Column() As DataColumn
            Get
                Return Me.dcCalc_C_21
            End Get
        End Property
        Public ReadOnly Property Calc_C_22Column() As DataColumn
            Get
                Return Me.dcCalc_C_22
            End Get
        End Property
        Public ReadOnly Property Calc_C_23Column() As DataColumn
            Get
                Return Me.dcCalc_C_23
            End Get
        End Property
        Public ReadOnly Property Calc_C_24Column() As DataColumn
            Get
                Return Me.dcCalc_C_24
            End Get
        End Property
        Public ReadOnly Property C_19_23Column() As DataColumn
            Get
                Return Me.dcC_19_23
            End Get
        End Property
        Public ReadOnly Property C_20_23Column() As DataColumn
            Get
                Return Me.dcC_20_23
            End Get
        End Property
        Public ReadOnly Property C_20_24Column() As DataColumn
            Get
                Return Me.dcC_20_24
            End Get
        End Property
        Public ReadOnly Property C_21_23Column() As DataColumn
            Get
                Return Me.dcC_21_23
            End Get
        End Property
        Public ReadOnly Property C_21_24Column() As DataColumn
            Get
                Return Me.dcC_21_24
            End Get
        End Property
        Public ReadOnly Property C_21_25Column() As DataColumn
            Get
                Return Me.dcC_21_25
            End Get
        End Property
        Public ReadOnly Property C_22_23Column() As DataColumn
            Get
                Return Me.dcC_22_23
            End Get
        End Property
        Public ReadOnly Property C_22_24Column() As DataColumn
            Get
                Return Me.dcC_22_24
            End Get
        End Property
        Public ReadOnly Property C_22_25Column() As DataColumn
            Get
                Return Me.dcC_22_25
            End Get
        End Property
        Public ReadOnly Property C_22_26Column() As DataColumn
            Get
                Return Me.dcC_22_26
            End Get
        End Property
        Public ReadOnly Property C_23_23Column() As DataColumn
            Get
                Return Me.dcC_23_23
            End Get
        End Property
        Public ReadOnly Property C_23_24Column() As DataColumn
            Get
                Return Me.dcC_23_24
            End Get
        End Property
        Public ReadOnly Property C_23_25Column() As DataColumn
            Get
                Return Me.dcC_23_25
            End Get
        End Property
        Public ReadOnly Property C_23_26Column() As DataColumn
            Get
                Return Me.dcC_23_26
            End Get
        End Property
        Public ReadOnly Property C_23_27Column() As DataColumn
            Get
                Return Me.dcC_23_27
            End Get
        End Property
        Public ReadOnly Property C_24_24Column() As DataColumn
            Get
                Return Me.dcC_24_24
            End Get
        End Property
        Public ReadOnly Property C_24_25Column() As DataColumn
            Get
                Return Me.dcC_24_25
            End Get
        End Property
        Public ReadOnly Property C_24_26Column() As DataColumn
            Get
                Return Me.dcC_24_26
            End Get
        End Property
        Public ReadOnly Property C_24_27Column() As DataColumn
            Get
                Return Me.dcC_24_27
            End Get
        End Property
        Public ReadOnly Property C_24_28Column() As DataColumn
            Get
                Return Me.dcC_24_28
            End Get
        End Property
        Public ReadOnly Property C_Tot_23Column() As DataColumn
            Get
                Return Me.dcC_Tot_23
            End Get
        End Property
        Public ReadOnly Property C_Tot_24Column() As DataColumn
            Get
                Return Me.dcC_Tot_24
            End Get
        End Property
        Public ReadOnly Property C_Tot_25Column() As DataColumn
            Get
                Return Me.dcC_Tot_25
            End Get
        End Property
        Public ReadOnly Property C_Tot_26Column() As DataColumn
            Get
                Return Me.dcC_Tot_26
            End Get
        End Property
        Public ReadOnly Property C_Tot_27Column() As DataColumn
            Get
                Return Me.dcC_Tot_27
            End Get
        End Property
        Public ReadOnly Property C_Tot_28Column() As DataColumn
            Get
                Return Me.dcC_Tot_28
            End Get
        End Property
        Public ReadOnly Property C_Annota1Column() As DataColumn
            Get
                Return Me.dcC_Annota1
            End Get
        End Property
        Public ReadOnly Property C_Annota2Column() As DataColumn
            Get
                Return Me.dcC_Annota2
            End Get
        End Property
        Public ReadOnly Property H_ValBeniStrColumn() As DataColumn
            Get
                Return Me.dcH_ValBeniStr
            End Get
        End Property
        Public ReadOnly Property EsenteIvaColumn() As DataColumn
            Get
                Return Me.dcEsenteIva
            End Get
        End Property
        Public ReadOnly Property VolAffColumn() As DataColumn
            Get
                Return Me.dcVolAff
            End Get
        End Property
        Public ReadOnly Property AltreOpColumn() As DataColumn
            Get
                Return Me.dcAltreOp
            End Get
        End Property
        Public ReadOnly Property G17_StudiBColumn() As DataColumn
            Get
                Return Me.dcG17_StudiB
            End Get
        End Property
        Public ReadOnly Property IvaColumn() As DataColumn
            Get
                Return Me.dcIva
            End Get
        End Property
        Public ReadOnly Property SplitPaymentColumn() As DataColumn
            Get
                Return Me.dcSplitPayment
            End Get
        End Property
        Public ReadOnly Property IvaDiCuiAnniPrecColumn() As DataColumn
            Get
                Return Me.dcIvaDiCuiAnniPrec
            End Get
        End Property
        Public ReadOnly Property IvaDiCuiAnnoCorrColumn() As DataColumn
            Get
                Return Me.dcIvaDiCuiAnnoCorr
            End Get
        End Property
        Public ReadOnly Property G19_StudiCColumn() As DataColumn
            Get
                Return Me.dcG19_StudiC
            End Get
        End Property
        Public ReadOnly Property AltraIvaColumn() As DataColumn
            Get
                Return Me.dcAltraIva
            End Get
        End Property
        Public ReadOnly Property E18AColumn() As DataColumn
            Get
                Return Me.dcE18A
            End Get
        End Property
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' The count covers every row in Rows, including rows marked deleted whose change has not
        ''' been accepted yet.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The index is zero based over Rows in their current order, and anything outside 0 to
        ''' Count - 1 throws. A row marked deleted is still returned here, but reading bridator fields
        ''' throws DeletedRowInaccessibleException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_015Row
            Get
                Return CType(Me.Rows(index), _750_015Row)
            End Get
        End Property

        ''' <summary>
        ''' DataTable.Clone builds the copy from the runtime type, so the cast to _750_015DataTable
        ''' holds. The copy carries the schema but no rows.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_015DataTable = CType(MyBase.Clone(), _750_015DataTable)
            ' The column properties read the dc fields rather than Columns, so InitVars runs on
            ' the copy before it is returned. This keeps those fields tied to the copy's columns
            ' and not the source table's.
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' The new row is detached. It has the table's schema and defaults, but it is not in Rows,
        ''' not counted by Count and not found by FindByKey until it is passed to Add_750_015Row.
        ''' </summary>
        Public Function New_750_015Row() As _750_015Row
            Return CType(Me.NewRow(), _750_015Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once and detaches it, so no deletion
        ''' is left pending for a later update. The row's own Delete is the call that leaves one
        ''' pending.
        ''' </summary>
        Public Sub Remove_750_015Row(ByVal row As _750_015Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' The row must come from this table and must not already be in it, or Rows.Add throws.
        ''' Rows.Add also throws ConstraintException when the row's key duplicates one already
        ''' present.
        ''' </summary>
        Public Sub Add_750_015Row(ByVal row As _750_015Row)
            Me.Rows.Add(row)
        End Sub


        ''' <summary>
        ''' Shadows hides any GetEnumerator in the base classes, so For Each over the table goes
        ''' through this method. It yields the rows as Object, each one a _750_015Row. Adding or
        ''' removing rows while the loop runs makes the enumerator throw.
        ''' </summary>
        Public Shadows Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Every row this table creates, whether through NewRow or while loading data, is built
        ''' here. That is why the casts to _750_015Row in Item, New_750_015Row and FindByKey hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_015Row(builder)
        End Function

        ''' <summary>
        ''' DataTable uses this type when it builds row arrays, so arrays it hands out, for instance
        ''' from Select, hold _750_015Row items.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_015Row)
        End Function

        ''' <summary>
        ''' Rows.Find matches the values against the table's primary key columns in their defined
        ''' order. The array must therefore stay ChiavePadre, ChiaveCustom, Sys_NumArc, in the same
        ''' order as the key. The method returns Nothing when no row matches, and Rows.Find throws
        ''' MissingPrimaryKeyException if the table has no primary key.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_015Row
            Return CType(Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_015Row)
        End Function
    End Class
#End Region

#Region " class _750_015Row "
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_015Row
        Inherits DataRowBase

        ''' <summary>
        ''' Friend means rows are made only through the table's NewRowFromBuilder. Me.Table is
        ''' therefore already this typed table when the cast runs.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            dt750_015 = CType(Me.Table, _750_015DataTable)
        End Sub


        ''' <summary>
        ''' Every property below follows this form. The With block only supplies .ColumnName to the
        ''' helper, while the value itself is read and written through the column object.
        ''' </summary>
        Public Property FLAG() As String
            Get
                With dt750_015.FLAGColumn
                    Return GetFieldString(Me.Item(dt750_015.FLAGColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.FLAGColumn
                    SetField(Me.Item(dt750_015.FLAGColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property DatVar() As String
            Get
                With dt750_015.DatVarColumn
                    Return GetFieldString(Me.Item(dt750_015.DatVarColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.DatVarColumn
                    SetField(Me.Item(dt750_015.DatVarColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property OraVar() As String
            Get
                With dt750_015.OraVarColumn
                    Return GetFieldString(Me.Item(dt750_015.OraVarColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.OraVarColumn
                    SetField(Me.Item(dt750_015.OraVarColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property FlagEdit() As String
            Get
                With dt750_015.FlagEditColumn
                    Return GetFieldString(Me.Item(dt750_015.FlagEditColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.FlagEditColumn
                    SetField(Me.Item(dt750_015.FlagEditColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property ChiavePadre() As String
            Get
                With dt750_015.ChiavePadreColumn
                    Return GetFieldString(Me.Item(dt750_015.ChiavePadreColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                ' ChiavePadre, ChiaveCustom and Sys_NumArc are the three values FindByKey looks
                ' up, in that order. Changing this one on a row already in the table changes the
                ' key the row is found by.
                With dt750_015.ChiavePadreColumn
                    SetField(Me.Item(dt750_015.ChiavePadreColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property ChiaveCustom() As String
            Get
                With dt750_015.ChiaveCustomColumn
                    Return GetFieldString(Me.Item(dt750_015.ChiaveCustomColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                ' This is the second of the three FindByKey values. A changed value moves the row
                ' to a different key, and two rows sharing all three values could not both be told
                ' apart by FindByKey.
                With dt750_015.ChiaveCustomColumn
                    SetField(Me.Item(dt750_015.ChiaveCustomColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property ForzaQuadro() As String
            Get
                With dt750_015.ForzaQuadroColumn
                    Return GetFieldString(Me.Item(dt750_015.ForzaQuadroColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.ForzaQuadroColumn
                    SetField(Me.Item(dt750_015.ForzaQuadroColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property QuadroChiuso() As String
            Get
                With dt750_015.QuadroChiusoColumn
                    Return GetFieldString(Me.Item(dt750_015.QuadroChiusoColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.QuadroChiusoColumn
                    SetField(Me.Item(dt750_015.QuadroChiusoColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property ConOrd() As String
            Get
                With dt750_015.ConOrdColumn
                    Return GetFieldString(Me.Item(dt750_015.ConOrdColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.ConOrdColumn
                    SetField(Me.Item(dt750_015.ConOrdColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property Calc_E() As Short
            Get
                ' The 0/1 check exists only in the setter. A value that reaches the column by
                ' another path, such as Item or loading the table, is not checked on the way out.
                With dt750_015.Calc_EColumn
                    Return GetFieldShort(Me.Item(dt750_015.Calc_EColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As Short)
                ' The check is a substring test on the text "0|1". It acts as an exact match only
                ' because a Short's text never contains "|" and no other Short's text appears
                ' inside "0|1". For example, 10 gives "10" and -1 gives "-1", and neither is
                ' found, so only 0 and 1 get through. A new allowed code has to be added to this
                ' string. With a code such as 12 in the list, 1 and 2 would also pass, because
                ' each is part of "12".
                If Not ("0|1").Contains(Value.ToString) Then
                    ' The message box is modal, so the setter does not return until the user
                    ' closes it. The text names the rejected value, the column and the table.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_E della tabella 750_015", Value.ToString))
                    ' A rejected value leaves the field as it was and raises no exception, so the
                    ' caller cannot tell from the assignment that it was refused.
                    Exit Property
                End If
                With dt750_015.Calc_EColumn
                    SetField(Me.Item(dt750_015.Calc_EColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property E1DesAt() As String
            Get
                With dt750_015.E1DesAtColumn
                    Return GetFieldString(Me.Item(dt750_015.E1DesAtColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.E1DesAtColumn
                    SetField(Me.Item(dt750_015.E1DesAtColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property E1Codif() As String
            Get
                With dt750_015.E1CodifColumn
                    Return GetFieldString(Me.Item(dt750_015.E1CodifColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.E1CodifColumn
                    SetField(Me.Item(dt750_015.E1CodifColumn), Value, .ColumnName)
                End With
            End Set
        End Property

    End Class
#End Region

#End Region

End Class
