Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_023
    Inherits DataSetBase


#Region " class _750_023DataTable "

    Partial Public Class _750_023DataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' Typed table for the 750_023 section. Each column property returns the dc field bound to
        ''' this instance's columns, so on a clone it refers to the clone's columns, not the
        ''' source's.
        ''' </summary>
        Public ReadOnly Property Q16c5Column() As DataColumn
            Get
                Return Me.dcQ16c5
            End Get
        End Property

        Public ReadOnly Property Q16c6Column() As DataColumn
            Get
                Return Me.dcQ16c6
            End Get
        End Property

        Public ReadOnly Property Q16c7Column() As DataColumn
            Get
                Return Me.dcQ16c7
            End Get
        End Property

        Public ReadOnly Property Q17c1Column() As DataColumn
            Get
                Return Me.dcQ17c1
            End Get
        End Property

        Public ReadOnly Property Q17c2Column() As DataColumn
            Get
                Return Me.dcQ17c2
            End Get
        End Property

        Public ReadOnly Property Q17c3Column() As DataColumn
            Get
                Return Me.dcQ17c3
            End Get
        End Property

        Public ReadOnly Property Q17c4Column() As DataColumn
            Get
                Return Me.dcQ17c4
            End Get
        End Property

        Public ReadOnly Property Q17c5Column() As DataColumn
            Get
                Return Me.dcQ17c5
            End Get
        End Property

        Public ReadOnly Property Q17c6Column() As DataColumn
            Get
                Return Me.dcQ17c6
            End Get
        End Property

        Public ReadOnly Property Q17c7Column() As DataColumn
            Get
                Return Me.dcQ17c7
            End Get
        End Property

        Public ReadOnly Property Q18c1Column() As DataColumn
            Get
                Return Me.dcQ18c1
            End Get
        End Property

        Public ReadOnly Property Q18c2Column() As DataColumn
            Get
                Return Me.dcQ18c2
            End Get
        End Property

        Public ReadOnly Property Q18c3Column() As DataColumn
            Get
                Return Me.dcQ18c3
            End Get
        End Property

        Public ReadOnly Property Q18ImpSostColumn() As DataColumn
            Get
                Return Me.dcQ18ImpSost
            End Get
        End Property

        Public ReadOnly Property Q18ImpSostPrecColumn() As DataColumn
            Get
                Return Me.dcQ18ImpSostPrec
            End Get
        End Property

        Public ReadOnly Property Q19Column() As DataColumn
            Get
                Return Me.dcQ19
            End Get
        End Property

        Public ReadOnly Property Q19IIRataColumn() As DataColumn
            Get
                Return Me.dcQ19IIRata
            End Get
        End Property

        Public ReadOnly Property Q19IIRataIntColumn() As DataColumn
            Get
                Return Me.dcQ19IIRataInt
            End Get
        End Property

        Public ReadOnly Property Q19IIRataTotColumn() As DataColumn
            Get
                Return Me.dcQ19IIRataTot
            End Get
        End Property

        Public ReadOnly Property Q19IIIRataColumn() As DataColumn
            Get
                Return Me.dcQ19IIIRata
            End Get
        End Property

        Public ReadOnly Property Q19IIIRataIntColumn() As DataColumn
            Get
                Return Me.dcQ19IIIRataInt
            End Get
        End Property

        Public ReadOnly Property Q19IIIRataTotColumn() As DataColumn
            Get
                Return Me.dcQ19IIIRataTot
            End Get
        End Property

        Public ReadOnly Property Q21c1Column() As DataColumn
            Get
                Return Me.dcQ21c1
            End Get
        End Property

        Public ReadOnly Property Q21c2Column() As DataColumn
            Get
                Return Me.dcQ21c2
            End Get
        End Property

        Public ReadOnly Property Q21c3Column() As DataColumn
            Get
                Return Me.dcQ21c3
            End Get
        End Property

        Public ReadOnly Property Q21c4Column() As DataColumn
            Get
                Return Me.dcQ21c4
            End Get
        End Property

        Public ReadOnly Property Q21c5Column() As DataColumn
            Get
                Return Me.dcQ21c5
            End Get
        End Property

        Public ReadOnly Property Q22c1Column() As DataColumn
            Get
                Return Me.dcQ22c1
            End Get
        End Property

        Public ReadOnly Property Q22c2Column() As DataColumn
            Get
                Return Me.dcQ22c2
            End Get
        End Property

        Public ReadOnly Property Q22c3Column() As DataColumn
            Get
                Return Me.dcQ22c3
            End Get
        End Property

        Public ReadOnly Property Q22c5Column() As DataColumn
            Get
                Return Me.dcQ22c5
            End Get
        End Property

        Public ReadOnly Property Q23Column() As DataColumn
            Get
                Return Me.dcQ23
            End Get
        End Property

        Public ReadOnly Property Q24Column() As DataColumn
            Get
                Return Me.dcQ24
            End Get
        End Property

        Public ReadOnly Property Q24IIRataColumn() As DataColumn
            Get
                Return Me.dcQ24IIRata
            End Get
        End Property

        Public ReadOnly Property Q24IIRataIntColumn() As DataColumn
            Get
                Return Me.dcQ24IIRataInt
            End Get
        End Property

        Public ReadOnly Property Q24IIRataTotColumn() As DataColumn
            Get
                Return Me.dcQ24IIRataTot
            End Get
        End Property

        Public ReadOnly Property Q24IIIRataColumn() As DataColumn
            Get
                Return Me.dcQ24IIIRata
            End Get
        End Property

        Public ReadOnly Property Q24IIIRataIntColumn() As DataColumn
            Get
                Return Me.dcQ24IIIRataInt
            End Get
        End Property

        Public ReadOnly Property Q24IIIRataTotColumn() As DataColumn
            Get
                Return Me.dcQ24IIIRataTot
            End Get
        End Property

        Public ReadOnly Property Q25c1Column() As DataColumn
            Get
                Return Me.dcQ25c1
            End Get
        End Property

        Public ReadOnly Property Q25c2Column() As DataColumn
            Get
                Return Me.dcQ25c2
            End Get
        End Property

        Public ReadOnly Property Q25c3Column() As DataColumn
            Get
                Return Me.dcQ25c3
            End Get
        End Property

        Public ReadOnly Property Q25c4Column() As DataColumn
            Get
                Return Me.dcQ25c4
            End Get
        End Property

        Public ReadOnly Property Q25c5Column() As DataColumn
            Get
                Return Me.dcQ25c5
            End Get
        End Property

        Public ReadOnly Property Q25c6Column() As DataColumn
            Get
                Return Me.dcQ25c6
            End Get
        End Property

        Public ReadOnly Property NumMod_VIBColumn() As DataColumn
            Get
                Return Me.dcNumMod_VIB
            End Get
        End Property

        Public ReadOnly Property TotImpVI_IresColumn() As DataColumn
            Get
                Return Me.dcTotImpVI_Ires
            End Get
        End Property

        Public ReadOnly Property TotImpVI_IrapColumn() As DataColumn
            Get
                Return Me.dcTotImpVI_Irap
            End Get
        End Property

        Public ReadOnly Property Q28MaggValRedColumn() As DataColumn
            Get
                Return Me.dcQ28MaggValRed
            End Get
        End Property

        Public ReadOnly Property Q28MaggValIrapColumn() As DataColumn
            Get
                Return Me.dcQ28MaggValIrap
            End Get
        End Property

        Public ReadOnly Property Q28AliqIrapColumn() As DataColumn
            Get
                Return Me.dcQ28AliqIrap
            End Get
        End Property

        Public ReadOnly Property Q28ImpIrapColumn() As DataColumn
            Get
                Return Me.dcQ28ImpIrap
            End Get
        End Property

        Public ReadOnly Property Q28AliqMaggIrapColumn() As DataColumn
            Get
                Return Me.dcQ28AliqMaggIrap
            End Get
        End Property

        Public ReadOnly Property Q28ImpMaggIrapColumn() As DataColumn
            Get
                Return Me.dcQ28ImpMaggIrap
            End Get
        End Property

        Public ReadOnly Property Q28TotColumn() As DataColumn
            Get
                Return Me.dcQ28Tot
            End Get
        End Property

        Public ReadOnly Property Q49ReddColumn() As DataColumn
            Get
                Return Me.dcQ49Redd
            End Get
        End Property

        Public ReadOnly Property Q49ImpostaColumn() As DataColumn
            Get
                Return Me.dcQ49Imposta
            End Get
        End Property

        Public ReadOnly Property Q49EccPrecColumn() As DataColumn
            Get
                Return Me.dcQ49EccPrec
            End Get
        End Property

        Public ReadOnly Property Q49EccF24Column() As DataColumn
            Get
                Return Me.dcQ49EccF24
            End Get
        End Property

        Public ReadOnly Property Q49IAccdovutoColumn() As DataColumn
            Get
                Return Me.dcQ49IAccdovuto
            End Get
        End Property

        Public ReadOnly Property Q49IAccverColumn() As DataColumn
            Get
                Return Me.dcQ49IAccver
            End Get
        End Property

        Public ReadOnly Property Q49IIAccdovutoColumn() As DataColumn
            Get
                Return Me.dcQ49IIAccdovuto
            End Get
        End Property

        Public ReadOnly Property Q49IIAccverColumn() As DataColumn
            Get
                Return Me.dcQ49IIAccver
            End Get
        End Property

        Public ReadOnly Property Q49AccontoColumn() As DataColumn
            Get
                Return Me.dcQ49Acconto
            End Get
        End Property

        Public ReadOnly Property Q49ImpDebColumn() As DataColumn
            Get
                Return Me.dcQ49ImpDeb
            End Get
        End Property

        Public ReadOnly Property Q49ImpCreColumn() As DataColumn
            Get
                Return Me.dcQ49ImpCre
            End Get
        End Property

        Public ReadOnly Property NumMod_XIXColumn() As DataColumn
            Get
                Return Me.dcNumMod_XIX
            End Get
        End Property

        Public ReadOnly Property Q69ImpCod1Column() As DataColumn
            Get
                Return Me.dcQ69ImpCod1
            End Get
        End Property

        Public ReadOnly Property ProventiNoleggioColumn() As DataColumn
            Get
                Return Me.dcProventiNoleggio
            End Get
        End Property

        Public ReadOnly Property ImpostaNoleggioColumn() As DataColumn
            Get
                Return Me.dcImpostaNoleggio
            End Get
        End Property

        Public ReadOnly Property Q94ValNorColumn() As DataColumn
            Get
                Return Me.dcQ94ValNor
            End Get
        End Property

        Public ReadOnly Property Q94CosFisColumn() As DataColumn
            Get
                Return Me.dcQ94CosFis
            End Get
        End Property

        Public ReadOnly Property Q94DifferColumn() As DataColumn
            Get
                Return Me.dcQ94Differ
            End Get
        End Property

        Public ReadOnly Property Q95ValNorColumn() As DataColumn
            Get
                Return Me.dcQ95ValNor
            End Get
        End Property

        Public ReadOnly Property Q95CosFisColumn() As DataColumn
            Get
                Return Me.dcQ95CosFis
            End Get
        End Property

        Public ReadOnly Property Q95DifferColumn() As DataColumn
            Get
                Return Me.dcQ95Differ
            End Get
        End Property

        Public ReadOnly Property Q96ImponColumn() As DataColumn
            Get
                Return Me.dcQ96Impon
            End Get
        End Property

        Public ReadOnly Property Q96SocNoOpColumn() As DataColumn
            Get
                Return Me.dcQ96SocNoOp
            End Get
        End Property

        Public ReadOnly Property Q96ImpSosColumn() As DataColumn
            Get
                Return Me.dcQ96ImpSos
            End Get
        End Property

        Public ReadOnly Property Q97ImponColumn() As DataColumn
            Get
                Return Me.dcQ97Impon
            End Get
        End Property

        Public ReadOnly Property Q97ImpSosColumn() As DataColumn
            Get
                Return Me.dcQ97ImpSos
            End Get
        End Property

        Public ReadOnly Property DataScadColumn() As DataColumn
            Get
                Return Me.dcDataScad
            End Get
        End Property

        Public ReadOnly Property Q98UtilieRisColumn() As DataColumn
            Get
                Return Me.dcQ98UtilieRis
            End Get
        End Property

        Public ReadOnly Property Q98ImpSostColumn() As DataColumn
            Get
                Return Me.dcQ98ImpSost
            End Get
        End Property

        Public ReadOnly Property Q110ValMaggColumn() As DataColumn
            Get
                Return Me.dcQ110ValMagg
            End Get
        End Property

        Public ReadOnly Property Q110ImpColumn() As DataColumn
            Get
                Return Me.dcQ110Imp
            End Get
        End Property

        Public ReadOnly Property Q110AliqColumn() As DataColumn
            Get
                Return Me.dcQ110Aliq
            End Get
        End Property

        Public ReadOnly Property Q111ValMaggColumn() As DataColumn
            Get
                Return Me.dcQ111ValMagg
            End Get
        End Property

        Public ReadOnly Property Q111ValElimColumn() As DataColumn
            Get
                Return Me.dcQ111ValElim
            End Get
        End Property

        Public ReadOnly Property Q111DiffColumn() As DataColumn
            Get
                Return Me.dcQ111Diff
            End Get
        End Property

        Public ReadOnly Property Q111ImpColumn() As DataColumn
            Get
                Return Me.dcQ111Imp
            End Get
        End Property

        Public ReadOnly Property Q112ValIscrColumn() As DataColumn
            Get
                Return Me.dcQ112ValIscr
            End Get
        End Property

        Public ReadOnly Property Q112ImpColumn() As DataColumn
            Get
                Return Me.dcQ112Imp
            End Get
        End Property

        Public ReadOnly Property Q112ImpDaVersColumn() As DataColumn
            Get
                Return Me.dcQ112ImpDaVers
            End Get
        End Property

        Public ReadOnly Property Q112IRataDaVersColumn() As DataColumn
            Get
                Return Me.dcQ112IRataDaVers
            End Get
        End Property

        Public ReadOnly Property Q112IIRataDaVersColumn() As DataColumn
            Get
                Return Me.dcQ112IIRataDaVers
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc is the third and last part of the key FindByKey searches on, after
        ''' ChiavePadre and ChiaveCustom.
        ''' </summary>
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

        Public ReadOnly Property Count() As Integer
            Get
                ' DataRowCollection.Count includes rows marked Deleted until AcceptChanges runs.
                ' This number can be higher than the rows whose fields can still be read.
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_023Row
            Get
                ' An index outside 0 to Count - 1 throws IndexOutOfRangeException. Rows marked
                ' Deleted keep their positions, so an index can land on a row whose fields can't
                ' be read.
                Return CType(Me.Rows.Item(index), _750_023Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            Dim oNewT As _750_023DataTable = CType(MyBase.Clone, _750_023DataTable)
            ' The base Clone creates a new instance of this table with copied columns but no rows.
            ' The column properties return the dc fields, so those must be bound to the clone's
            ' own columns before any of them is used. That is why InitVars runs before the clone
            ' is returned.
            oNewT.InitVars()
            Return oNewT
        End Function

        Public Function New_750_023Row() As _750_023Row
            ' The new row is detached. It has the table's columns and defaults but is not counted,
            ' enumerated or found until Add_750_023Row adds it.
            Return CType(Me.NewRow, _750_023Row)
        End Function

        Public Sub Remove_750_023Row(ByVal row As _750_023Row)
            ' Rows.Remove takes the row out at once instead of marking it Deleted. A later data
            ' adapter update sees no delete for it. Use the row's Delete to have the removal
            ' persisted.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_023Row(ByVal row As _750_023Row)
            ' The row must be detached and created by this table, normally through New_750_023Row.
            ' A row already in a table throws ArgumentException. A key that duplicates an existing
            ' row throws ConstraintException.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' The enumeration also yields rows marked Deleted, and reading their fields through
            ' the typed properties throws. Adding or removing rows during a For Each invalidates
            ' the enumerator.
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' Every row the table creates, through NewRow or Rows.Add with values, comes from
            ' here. This keeps the casts in Item, New_750_023Row and FindByKey from failing.
            Return New _750_023Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' This must name the same type NewRowFromBuilder builds, or the table's typed row
            ' arrays would not match bridator rows.
            Return GetType(_750_023Row)
        End Function

        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_023Row
            ' Rows.Find needs a primary key of exactly these three columns in this order:
            ' ChiavePadre, ChiaveCustom, Sys_NumArc. Without a primary key it throws
            ' MissingPrimaryKeyException. With a key of a different length it throws
            ' ArgumentException. When no row matches it returns Nothing, which the CType passes
            ' through.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_023Row)
        End Function
    End Class

#End Region

#Region " class _750_023Row "

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_023Row
        Inherits DataRowBase

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is set by the builder before this line, so the cast gives the owning typed
            ' table. A builder from another table type would make this cast throw.
            Me.dt750_023 = CType(Me.Table, _750_023DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.FLAGColumn
                obj = Me(ind)
                FLAG = GetFieldString(obj, dt750_023.FLAGColumn.ColumnName)
                ' The getter stores obj back into the column after reading. Whatever the helper
                ' leaves in obj becomes the row's value. Reading therefore needs a row whose
                ' column can be written, and fails like a write on a deleted row or a read-only
                ' column.
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.FLAGColumn
                obj = Me(ind)
                ' The current cell value goes into SetField through obj, and whatever SetField
                ' leaves in obj is what gets stored. A rejection or conversion inside the helper
                ' therefore decides the final value, not Value itself.
                SetField(obj, Value, dt750_023.FLAGColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.DatVarColumn
                obj = Me(ind)
                DatVar = GetFieldString(obj, dt750_023.DatVarColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.DatVarColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.DatVarColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.OraVarColumn
                obj = Me(ind)
                OraVar = GetFieldString(obj, dt750_023.OraVarColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.OraVarColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.OraVarColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.FlagEditColumn
                obj = Me(ind)
                FlagEdit = GetFieldString(obj, dt750_023.FlagEditColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.FlagEditColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.FlagEditColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public Property ChiavePadre() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ChiavePadreColumn
                obj = Me(ind)
                ChiavePadre = GetFieldString(obj, dt750_023.ChiavePadreColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ChiavePadreColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.ChiavePadreColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ChiaveCustomColumn
                obj = Me(ind)
                ChiaveCustom = GetFieldString(obj, dt750_023.ChiaveCustomColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ChiaveCustomColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.ChiaveCustomColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public Property ForzaQuadro() As String
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ForzaQuadroColumn
                obj = Me(ind)
                ForzaQuadro = GetFieldString(obj, dt750_023.ForzaQuadroColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As String)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ForzaQuadroColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.ForzaQuadroColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public Property Calc_Q() As Short
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Calc_QColumn
                obj = Me(ind)
                ' The 0/1 rule lives only in the setter. A value loaded into the table or assigned
                ' through the column indexer is returned here unchecked.
                Calc_Q = GetFieldShort(obj, dt750_023.Calc_QColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Short)
                Dim ind As DataColumn
                Dim obj As Object

                ' "0|1".Contains is a substring test on the digits of Value, so only 0 and 1 pass.
                ' Other candidates such as 10, 2 or -1 are not substrings of "0|1". Widening the
                ' allowed set means editing this literal and the message text together.
                If Not "0|1".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Q della tabella 750_023", Value.ToString))
                    ' A rejected value raises no exception and leaves the column as it was. The
                    ' only sign of failure is the modal message box, which blocks until dismissed.
                    ' A caller that needs to know must read Calc_Q back after setting it.
                    Exit Property
                End If

                ind = dt750_023.Calc_QColumn
                obj = Me(ind)
                ' Reached only for 0 or 1, so the column never receives a rejected value through
                ' this property.
                SetField(obj, Value, dt750_023.Calc_QColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public Property Q1() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q1Column
                obj = Me(ind)
                ' The parameterless form is the bolNegative overload with False. Both read the
                ' same column and differ only in that flag passed to GetFieldlong.
                Q1 = GetFieldlong(obj, dt750_023.Q1Column.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q1Column
                obj = Me(ind)
                ' Value is a Long. The cell keeps whatever SetField puts in obj, so the column's
                ' own data type decides whether a value outside bridator range is accepted.
                SetField(obj, Value, dt750_023.Q1Column.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public ReadOnly Property Q1(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q1Column
                obj = Me(ind)
                ' Read-only because the flag only changes how the stored value is returned.
                ' Writing still goes through the parameterless setter.
                Q1 = GetFieldlong(obj, dt750_023.Q1Column.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property


        Public Property PlusvCaf() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.PlusvCafColumn
                obj = Me(ind)
                PlusvCaf = GetFieldlong(obj, dt750_023.PlusvCafColumn.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.PlusvCafColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.PlusvCafColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public ReadOnly Property PlusvCaf(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.PlusvCafColumn
                obj = Me(ind)
                PlusvCaf = GetFieldlong(obj, dt750_023.PlusvCafColumn.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property

        Public Property TotPlusv() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.TotPlusvColumn
                obj = Me(ind)
                TotPlusv = GetFieldlong(obj, dt750_023.TotPlusvColumn.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.TotPlusvColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.TotPlusvColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public ReadOnly Property TotPlusv(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.TotPlusvColumn
                obj = Me(ind)
                TotPlusv = GetFieldlong(obj, dt750_023.TotPlusvColumn.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property


        Public Property ImpSosDov() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ImpSosDovColumn
                obj = Me(ind)
                ImpSosDov = GetFieldlong(obj, dt750_023.ImpSosDovColumn.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ImpSosDovColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.ImpSosDovColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public ReadOnly Property ImpSosDov(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ImpSosDovColumn
                obj = Me(ind)
                ImpSosDov = GetFieldlong(obj, dt750_023.ImpSosDovColumn.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property


        Public Property CredImpr() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.CredImprColumn
                obj = Me(ind)
                CredImpr = GetFieldlong(obj, dt750_023.CredImprColumn.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.CredImprColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.CredImprColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public ReadOnly Property CredImpr(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.CredImprColumn
                obj = Me(ind)
                CredImpr = GetFieldlong(obj, dt750_023.CredImprColumn.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property


        Public Property ImpSosVers() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ImpSosVersColumn
                obj = Me(ind)
                ImpSosVers = GetFieldlong(obj, dt750_023.ImpSosVersColumn.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ImpSosVersColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.ImpSosVersColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public ReadOnly Property ImpSosVers(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.ImpSosVersColumn
                obj = Me(ind)
                ImpSosVers = GetFieldlong(obj, dt750_023.ImpSosVersColumn.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property


        Public Property NumMod_III() As Short
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.NumMod_IIIColumn
                obj = Me(ind)
                ' Short columns such as NumMod_III and Calc_Q use GetFieldShort, which takes no
                ' flag, so they have no bolNegative overload.
                NumMod_III = GetFieldShort(obj, dt750_023.NumMod_IIIColumn.ColumnName)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Short)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.NumMod_IIIColumn
                obj = Me(ind)
                SetField(obj, Value, dt750_023.NumMod_IIIColumn.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public Property Q13c1() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q13c1Column
                obj = Me(ind)
                Q13c1 = GetFieldlong(obj, dt750_023.Q13c1Column.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q13c1Column
                obj = Me(ind)
                SetField(obj, Value, dt750_023.Q13c1Column.ColumnName)
                Me(ind) = obj
            End Set
        End Property

        Public ReadOnly Property Q13c1(ByVal bolNegative As Boolean) As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q13c1Column
                obj = Me(ind)
                Q13c1 = GetFieldlong(obj, dt750_023.Q13c1Column.ColumnName, bolNegative)
                Me(ind) = obj
            End Get
        End Property


        Public Property Q13c2() As Long
            Get
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q13c2Column
                obj = Me(ind)
                Q13c2 = GetFieldlong(obj, dt750_023.Q13c2Column.ColumnName, False)
                Me(ind) = obj
            End Get
            Set(ByVal Value As Long)
                Dim ind As DataColumn
                Dim obj As Object
                ind = dt750_023.Q13c2Column
                obj = Me(ind)
                SetField(obj, Value, dt750_023.Q13c2Column.ColumnName)
                Me(ind) = obj
            End Set
        End Property


    End Class
#End Region

End Class
