Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Collections
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
	Partial Public Class _BIL_301DataTable
		Inherits DataTableBase
		Implements IEnumerable

        ''' <summary>
        ''' Each xxxColumn property returns bridator stored DataColumn field directly, with no lookup by
        ''' name. The row class reaches bridator columns through these properties, so a field left unset
        ''' here surfaces as a failure in the row accessors.
        ''' </summary>
        Public ReadOnly Property CodComResAmmColumn() As DataColumn
            Get
                Return Me.dcCodComResAmm
            End Get
        End Property

        Public ReadOnly Property ComResAmmColumn() As DataColumn
            Get
                Return Me.dcComResAmm
            End Get
        End Property

        Public ReadOnly Property PrResAmmColumn() As DataColumn
            Get
                Return Me.dcPrResAmm
            End Get
        End Property

        Public ReadOnly Property CapResAmmColumn() As DataColumn
            Get
                Return Me.dcCapResAmm
            End Get
        End Property

        Public ReadOnly Property IndResAmmColumn() As DataColumn
            Get
                Return Me.dcIndResAmm
            End Get
        End Property

        Public ReadOnly Property TelefonoAmmColumn() As DataColumn
            Get
                Return Me.dcTelefonoAmm
            End Get
        End Property

        Public ReadOnly Property EMailAmmColumn() As DataColumn
            Get
                Return Me.dcEMailAmm
            End Get
        End Property

        Public ReadOnly Property CodFisLiqColumn() As DataColumn
            Get
                Return Me.dcCodFisLiq
            End Get
        End Property

        Public ReadOnly Property CodComResLiqColumn() As DataColumn
            Get
                Return Me.dcCodComResLiq
            End Get
        End Property

        Public ReadOnly Property ComResLiqColumn() As DataColumn
            Get
                Return Me.dcComResLiq
            End Get
        End Property

        Public ReadOnly Property PrResLiqColumn() As DataColumn
            Get
                Return Me.dcPrResLiq
            End Get
        End Property

        Public ReadOnly Property CapResLiqColumn() As DataColumn
            Get
                Return Me.dcCapResLiq
            End Get
        End Property

        Public ReadOnly Property IndResLiqColumn() As DataColumn
            Get
                Return Me.dcIndResLiq
            End Get
        End Property

        Public ReadOnly Property TelefonoLiqColumn() As DataColumn
            Get
                Return Me.dcTelefonoLiq
            End Get
        End Property

        Public ReadOnly Property EMailLiqColumn() As DataColumn
            Get
                Return Me.dcEMailLiq
            End Get
        End Property

        ''' <summary>
        ''' The ColleLiqui slots 1 to 5 repeat the same eight fields in the same order: CodFis,
        ''' CodComRes, ComRes, PrRes, CapRes, IndRes, Telefono, EMail. The AmmiCon slots further
        ''' down follow the same layout. A sixth slot needs all eight columns and properties added
        ''' in step.
        ''' </summary>
        Public ReadOnly Property CodFisColleLiqui1Column() As DataColumn
            Get
                Return Me.dcCodFisColleLiqui1
            End Get
        End Property

        Public ReadOnly Property CodComResColleLiqui1Column() As DataColumn
            Get
                Return Me.dcCodComResColleLiqui1
            End Get
        End Property

        Public ReadOnly Property ComResColleLiqui1Column() As DataColumn
            Get
                Return Me.dcComResColleLiqui1
            End Get
        End Property

        Public ReadOnly Property PrResColleLiqui1Column() As DataColumn
            Get
                Return Me.dcPrResColleLiqui1
            End Get
        End Property

        Public ReadOnly Property CapResColleLiqui1Column() As DataColumn
            Get
                Return Me.dcCapResColleLiqui1
            End Get
        End Property

        Public ReadOnly Property IndResColleLiqui1Column() As DataColumn
            Get
                Return Me.dcIndResColleLiqui1
            End Get
        End Property

        Public ReadOnly Property TelefonoColleLiqui1Column() As DataColumn
            Get
                Return Me.dcTelefonoColleLiqui1
            End Get
        End Property

        Public ReadOnly Property EMailColleLiqui1Column() As DataColumn
            Get
                Return Me.dcEMailColleLiqui1
            End Get
        End Property

        Public ReadOnly Property CodFisColleLiqui2Column() As DataColumn
            Get
                Return Me.dcCodFisColleLiqui2
            End Get
        End Property

        Public ReadOnly Property CodComResColleLiqui2Column() As DataColumn
            Get
                Return Me.dcCodComResColleLiqui2
            End Get
        End Property

        Public ReadOnly Property ComResColleLiqui2Column() As DataColumn
            Get
                Return Me.dcComResColleLiqui2
            End Get
        End Property

        Public ReadOnly Property PrResColleLiqui2Column() As DataColumn
            Get
                Return Me.dcPrResColleLiqui2
            End Get
        End Property

        Public ReadOnly Property CapResColleLiqui2Column() As DataColumn
            Get
                Return Me.dcCapResColleLiqui2
            End Get
        End Property

        Public ReadOnly Property IndResColleLiqui2Column() As DataColumn
            Get
                Return Me.dcIndResColleLiqui2
            End Get
        End Property

        Public ReadOnly Property TelefonoColleLiqui2Column() As DataColumn
            Get
                Return Me.dcTelefonoColleLiqui2
            End Get
        End Property

        Public ReadOnly Property EMailColleLiqui2Column() As DataColumn
            Get
                Return Me.dcEMailColleLiqui2
            End Get
        End Property

        Public ReadOnly Property CodFisColleLiqui3Column() As DataColumn
            Get
                Return Me.dcCodFisColleLiqui3
            End Get
        End Property

        Public ReadOnly Property CodComResColleLiqui3Column() As DataColumn
            Get
                Return Me.dcCodComResColleLiqui3
            End Get
        End Property

        Public ReadOnly Property ComResColleLiqui3Column() As DataColumn
            Get
                Return Me.dcComResColleLiqui3
            End Get
        End Property

        Public ReadOnly Property PrResColleLiqui3Column() As DataColumn
            Get
                Return Me.dcPrResColleLiqui3
            End Get
        End Property

        Public ReadOnly Property CapResColleLiqui3Column() As DataColumn
            Get
                Return Me.dcCapResColleLiqui3
            End Get
        End Property

        Public ReadOnly Property IndResColleLiqui3Column() As DataColumn
            Get
                Return Me.dcIndResColleLiqui3
            End Get
        End Property

        Public ReadOnly Property TelefonoColleLiqui3Column() As DataColumn
            Get
                Return Me.dcTelefonoColleLiqui3
            End Get
        End Property

        Public ReadOnly Property EMailColleLiqui3Column() As DataColumn
            Get
                Return Me.dcEMailColleLiqui3
            End Get
        End Property

        Public ReadOnly Property CodFisColleLiqui4Column() As DataColumn
            Get
                Return Me.dcCodFisColleLiqui4
            End Get
        End Property

        Public ReadOnly Property CodComResColleLiqui4Column() As DataColumn
            Get
                Return Me.dcCodComResColleLiqui4
            End Get
        End Property

        Public ReadOnly Property ComResColleLiqui4Column() As DataColumn
            Get
                Return Me.dcComResColleLiqui4
            End Get
        End Property

        Public ReadOnly Property PrResColleLiqui4Column() As DataColumn
            Get
                Return Me.dcPrResColleLiqui4
            End Get
        End Property

        Public ReadOnly Property CapResColleLiqui4Column() As DataColumn
            Get
                Return Me.dcCapResColleLiqui4
            End Get
        End Property

        Public ReadOnly Property IndResColleLiqui4Column() As DataColumn
            Get
                Return Me.dcIndResColleLiqui4
            End Get
        End Property

        Public ReadOnly Property TelefonoColleLiqui4Column() As DataColumn
            Get
                Return Me.dcTelefonoColleLiqui4
            End Get
        End Property

        Public ReadOnly Property EMailColleLiqui4Column() As DataColumn
            Get
                Return Me.dcEMailColleLiqui4
            End Get
        End Property

        Public ReadOnly Property CodFisColleLiqui5Column() As DataColumn
            Get
                Return Me.dcCodFisColleLiqui5
            End Get
        End Property

        Public ReadOnly Property CodComResColleLiqui5Column() As DataColumn
            Get
                Return Me.dcCodComResColleLiqui5
            End Get
        End Property

        Public ReadOnly Property ComResColleLiqui5Column() As DataColumn
            Get
                Return Me.dcComResColleLiqui5
            End Get
        End Property

        Public ReadOnly Property PrResColleLiqui5Column() As DataColumn
            Get
                Return Me.dcPrResColleLiqui5
            End Get
        End Property

        Public ReadOnly Property CapResColleLiqui5Column() As DataColumn
            Get
                Return Me.dcCapResColleLiqui5
            End Get
        End Property

        Public ReadOnly Property IndResColleLiqui5Column() As DataColumn
            Get
                Return Me.dcIndResColleLiqui5
            End Get
        End Property

        Public ReadOnly Property TelefonoColleLiqui5Column() As DataColumn
            Get
                Return Me.dcTelefonoColleLiqui5
            End Get
        End Property

        Public ReadOnly Property EMailColleLiqui5Column() As DataColumn
            Get
                Return Me.dcEMailColleLiqui5
            End Get
        End Property

        ''' <summary>
        ''' The Pres, AmmiDel, AmmiDis, PresDir and PresDel groups use the same eight-field layout
        ''' as the numbered slots, one set each.
        ''' </summary>
        Public ReadOnly Property CodFisPresColumn() As DataColumn
            Get
                Return Me.dcCodFisPres
            End Get
        End Property

        Public ReadOnly Property CodComResPresColumn() As DataColumn
            Get
                Return Me.dcCodComResPres
            End Get
        End Property

        Public ReadOnly Property ComResPresColumn() As DataColumn
            Get
                Return Me.dcComResPres
            End Get
        End Property

        Public ReadOnly Property PrResPresColumn() As DataColumn
            Get
                Return Me.dcPrResPres
            End Get
        End Property

        Public ReadOnly Property CapResPresColumn() As DataColumn
            Get
                Return Me.dcCapResPres
            End Get
        End Property

        Public ReadOnly Property IndResPresColumn() As DataColumn
            Get
                Return Me.dcIndResPres
            End Get
        End Property

        Public ReadOnly Property TelefonoPresColumn() As DataColumn
            Get
                Return Me.dcTelefonoPres
            End Get
        End Property

        Public ReadOnly Property EMailPresColumn() As DataColumn
            Get
                Return Me.dcEMailPres
            End Get
        End Property

        Public ReadOnly Property CodFisAmmiDelColumn() As DataColumn
            Get
                Return Me.dcCodFisAmmiDel
            End Get
        End Property

        Public ReadOnly Property CodComResAmmiDelColumn() As DataColumn
            Get
                Return Me.dcCodComResAmmiDel
            End Get
        End Property

        Public ReadOnly Property ComResAmmiDelColumn() As DataColumn
            Get
                Return Me.dcComResAmmiDel
            End Get
        End Property

        Public ReadOnly Property PrResAmmiDelColumn() As DataColumn
            Get
                Return Me.dcPrResAmmiDel
            End Get
        End Property

        Public ReadOnly Property CapResAmmiDelColumn() As DataColumn
            Get
                Return Me.dcCapResAmmiDel
            End Get
        End Property

        Public ReadOnly Property IndResAmmiDelColumn() As DataColumn
            Get
                Return Me.dcIndResAmmiDel
            End Get
        End Property

        Public ReadOnly Property TelefonoAmmiDelColumn() As DataColumn
            Get
                Return Me.dcTelefonoAmmiDel
            End Get
        End Property

        Public ReadOnly Property EMailAmmiDelColumn() As DataColumn
            Get
                Return Me.dcEMailAmmiDel
            End Get
        End Property

        Public ReadOnly Property CodFisAmmiDisColumn() As DataColumn
            Get
                Return Me.dcCodFisAmmiDis
            End Get
        End Property

        Public ReadOnly Property CodComResAmmiDisColumn() As DataColumn
            Get
                Return Me.dcCodComResAmmiDis
            End Get
        End Property

        Public ReadOnly Property ComResAmmiDisColumn() As DataColumn
            Get
                Return Me.dcComResAmmiDis
            End Get
        End Property

        Public ReadOnly Property PrResAmmiDisColumn() As DataColumn
            Get
                Return Me.dcPrResAmmiDis
            End Get
        End Property

        Public ReadOnly Property CapResAmmiDisColumn() As DataColumn
            Get
                Return Me.dcCapResAmmiDis
            End Get
        End Property

        Public ReadOnly Property IndResAmmiDisColumn() As DataColumn
            Get
                Return Me.dcIndResAmmiDis
            End Get
        End Property

        Public ReadOnly Property TelefonoAmmiDisColumn() As DataColumn
            Get
                Return Me.dcTelefonoAmmiDis
            End Get
        End Property

        Public ReadOnly Property EMailAmmiDisColumn() As DataColumn
            Get
                Return Me.dcEMailAmmiDis
            End Get
        End Property

        Public ReadOnly Property CodFisAmmiCon1Column() As DataColumn
            Get
                Return Me.dcCodFisAmmiCon1
            End Get
        End Property

        Public ReadOnly Property CodComResAmmiCon1Column() As DataColumn
            Get
                Return Me.dcCodComResAmmiCon1
            End Get
        End Property

        Public ReadOnly Property ComResAmmiCon1Column() As DataColumn
            Get
                Return Me.dcComResAmmiCon1
            End Get
        End Property

        Public ReadOnly Property PrResAmmiCon1Column() As DataColumn
            Get
                Return Me.dcPrResAmmiCon1
            End Get
        End Property

        Public ReadOnly Property CapResAmmiCon1Column() As DataColumn
            Get
                Return Me.dcCapResAmmiCon1
            End Get
        End Property

        Public ReadOnly Property IndResAmmiCon1Column() As DataColumn
            Get
                Return Me.dcIndResAmmiCon1
            End Get
        End Property

        Public ReadOnly Property TelefonoAmmiCon1Column() As DataColumn
            Get
                Return Me.dcTelefonoAmmiCon1
            End Get
        End Property

        Public ReadOnly Property EMailAmmiCon1Column() As DataColumn
            Get
                Return Me.dcEMailAmmiCon1
            End Get
        End Property

        Public ReadOnly Property CodFisAmmiCon2Column() As DataColumn
            Get
                Return Me.dcCodFisAmmiCon2
            End Get
        End Property

        Public ReadOnly Property CodComResAmmiCon2Column() As DataColumn
            Get
                Return Me.dcCodComResAmmiCon2
            End Get
        End Property

        Public ReadOnly Property ComResAmmiCon2Column() As DataColumn
            Get
                Return Me.dcComResAmmiCon2
            End Get
        End Property

        Public ReadOnly Property PrResAmmiCon2Column() As DataColumn
            Get
                Return Me.dcPrResAmmiCon2
            End Get
        End Property

        Public ReadOnly Property CapResAmmiCon2Column() As DataColumn
            Get
                Return Me.dcCapResAmmiCon2
            End Get
        End Property

        Public ReadOnly Property IndResAmmiCon2Column() As DataColumn
            Get
                Return Me.dcIndResAmmiCon2
            End Get
        End Property

        Public ReadOnly Property TelefonoAmmiCon2Column() As DataColumn
            Get
                Return Me.dcTelefonoAmmiCon2
            End Get
        End Property

        Public ReadOnly Property EMailAmmiCon2Column() As DataColumn
            Get
                Return Me.dcEMailAmmiCon2
            End Get
        End Property

        Public ReadOnly Property CodFisAmmiCon3Column() As DataColumn
            Get
                Return Me.dcCodFisAmmiCon3
            End Get
        End Property

        Public ReadOnly Property CodComResAmmiCon3Column() As DataColumn
            Get
                Return Me.dcCodComResAmmiCon3
            End Get
        End Property

        Public ReadOnly Property ComResAmmiCon3Column() As DataColumn
            Get
                Return Me.dcComResAmmiCon3
            End Get
        End Property

        Public ReadOnly Property PrResAmmiCon3Column() As DataColumn
            Get
                Return Me.dcPrResAmmiCon3
            End Get
        End Property

        Public ReadOnly Property CapResAmmiCon3Column() As DataColumn
            Get
                Return Me.dcCapResAmmiCon3
            End Get
        End Property

        Public ReadOnly Property IndResAmmiCon3Column() As DataColumn
            Get
                Return Me.dcIndResAmmiCon3
            End Get
        End Property

        Public ReadOnly Property TelefonoAmmiCon3Column() As DataColumn
            Get
                Return Me.dcTelefonoAmmiCon3
            End Get
        End Property

        Public ReadOnly Property EMailAmmiCon3Column() As DataColumn
            Get
                Return Me.dcEMailAmmiCon3
            End Get
        End Property

        Public ReadOnly Property CodFisAmmiCon4Column() As DataColumn
            Get
                Return Me.dcCodFisAmmiCon4
            End Get
        End Property

        Public ReadOnly Property CodComResAmmiCon4Column() As DataColumn
            Get
                Return Me.dcCodComResAmmiCon4
            End Get
        End Property

        Public ReadOnly Property ComResAmmiCon4Column() As DataColumn
            Get
                Return Me.dcComResAmmiCon4
            End Get
        End Property

        Public ReadOnly Property PrResAmmiCon4Column() As DataColumn
            Get
                Return Me.dcPrResAmmiCon4
            End Get
        End Property

        Public ReadOnly Property CapResAmmiCon4Column() As DataColumn
            Get
                Return Me.dcCapResAmmiCon4
            End Get
        End Property

        Public ReadOnly Property IndResAmmiCon4Column() As DataColumn
            Get
                Return Me.dcIndResAmmiCon4
            End Get
        End Property

        Public ReadOnly Property TelefonoAmmiCon4Column() As DataColumn
            Get
                Return Me.dcTelefonoAmmiCon4
            End Get
        End Property

        Public ReadOnly Property EMailAmmiCon4Column() As DataColumn
            Get
                Return Me.dcEMailAmmiCon4
            End Get
        End Property

        Public ReadOnly Property CodFisAmmiCon5Column() As DataColumn
            Get
                Return Me.dcCodFisAmmiCon5
            End Get
        End Property

        Public ReadOnly Property CodComResAmmiCon5Column() As DataColumn
            Get
                Return Me.dcCodComResAmmiCon5
            End Get
        End Property

        Public ReadOnly Property ComResAmmiCon5Column() As DataColumn
            Get
                Return Me.dcComResAmmiCon5
            End Get
        End Property

        Public ReadOnly Property PrResAmmiCon5Column() As DataColumn
            Get
                Return Me.dcPrResAmmiCon5
            End Get
        End Property

        Public ReadOnly Property CapResAmmiCon5Column() As DataColumn
            Get
                Return Me.dcCapResAmmiCon5
            End Get
        End Property

        Public ReadOnly Property IndResAmmiCon5Column() As DataColumn
            Get
                Return Me.dcIndResAmmiCon5
            End Get
        End Property

        Public ReadOnly Property TelefonoAmmiCon5Column() As DataColumn
            Get
                Return Me.dcTelefonoAmmiCon5
            End Get
        End Property

        Public ReadOnly Property EMailAmmiCon5Column() As DataColumn
            Get
                Return Me.dcEMailAmmiCon5
            End Get
        End Property

        Public ReadOnly Property CodFisPresDirColumn() As DataColumn
            Get
                Return Me.dcCodFisPresDir
            End Get
        End Property

        Public ReadOnly Property CodComResPresDirColumn() As DataColumn
            Get
                Return Me.dcCodComResPresDir
            End Get
        End Property

        Public ReadOnly Property ComResPresDirColumn() As DataColumn
            Get
                Return Me.dcComResPresDir
            End Get
        End Property

        Public ReadOnly Property PrResPresDirColumn() As DataColumn
            Get
                Return Me.dcPrResPresDir
            End Get
        End Property

        Public ReadOnly Property CapResPresDirColumn() As DataColumn
            Get
                Return Me.dcCapResPresDir
            End Get
        End Property

        Public ReadOnly Property IndResPresDirColumn() As DataColumn
            Get
                Return Me.dcIndResPresDir
            End Get
        End Property

        Public ReadOnly Property TelefonoPresDirColumn() As DataColumn
            Get
                Return Me.dcTelefonoPresDir
            End Get
        End Property

        Public ReadOnly Property EMailPresDirColumn() As DataColumn
            Get
                Return Me.dcEMailPresDir
            End Get
        End Property

        Public ReadOnly Property CodFisPresDelColumn() As DataColumn
            Get
                Return Me.dcCodFisPresDel
            End Get
        End Property

        Public ReadOnly Property CodComResPresDelColumn() As DataColumn
            Get
                Return Me.dcCodComResPresDel
            End Get
        End Property

        Public ReadOnly Property ComResPresDelColumn() As DataColumn
            Get
                Return Me.dcComResPresDel
            End Get
        End Property

        Public ReadOnly Property PrResPresDelColumn() As DataColumn
            Get
                Return Me.dcPrResPresDel
            End Get
        End Property

        Public ReadOnly Property CapResPresDelColumn() As DataColumn
            Get
                Return Me.dcCapResPresDel
            End Get
        End Property

        Public ReadOnly Property IndResPresDelColumn() As DataColumn
            Get
                Return Me.dcIndResPresDel
            End Get
        End Property

        Public ReadOnly Property TelefonoPresDelColumn() As DataColumn
            Get
                Return Me.dcTelefonoPresDel
            End Get
        End Property

        Public ReadOnly Property EMailPresDelColumn() As DataColumn
            Get
                Return Me.dcEMailPresDel
            End Get
        End Property

        Public ReadOnly Property InsManProfColumn() As DataColumn
            Get
                Return Me.dcInsManProf
            End Get
        End Property

        Public ReadOnly Property DataUltimoPeriodoColumn() As DataColumn
            Get
                Return Me.dcDataUltimoPeriodo
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                ' This counts every row in Rows, including rows in Deleted state, since they stay
                ' in the collection until their changes are accepted.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As _BIL_301Row
            Get
                ' The valid index runs from 0 to Count - 1, and anything else throws
                ' IndexOutOfRangeException. A Deleted row still holds bridator index, and reading bridator
                ' fields throws.
                Return CType(Me.Rows(index), _BIL_301Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            ' The base Clone copies the schema but not the rows, and creates the copy as this
            ' derived type, which is why the cast holds.
            Dim cln As _BIL_301DataTable = CType(MyBase.Clone, _BIL_301DataTable)
            ' InitVars runs on the copy before it is returned, so the copy's column properties are
            ' set up from the copy's own state before anyone can read them.
            cln.InitVars()
            Return cln
        End Function

        Public Function New_BIL_301Row() As _BIL_301Row
            ' The new row is detached. It holds the column defaults but is not in Rows, is not
            ' counted by Count and cannot be found by FindByKey until Add_BIL_301Row is called.
            Return CType(Me.NewRow, _BIL_301Row)
        End Function

        Public Sub Remove_BIL_301Row(ByVal row As _BIL_301Row)
            ' Rows.Remove deletes the row and accepts that change at once, so the row leaves the
            ' table without passing through a Deleted state. A later adapter update therefore has
            ' no delete to send for it. The row must belong to this table.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_BIL_301Row(ByVal row As _BIL_301Row)
            ' The row made by New_BIL_301Row only joins the table here. Adding throws if the row
            ' already belongs to a table, this one or another. It throws ConstraintException when
            ' the row's KeyDic and Sys_NumArc pair duplicates an existing row's while that primary
            ' key is set.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            ' Rows are yielded as Object in Rows order, so callers cast each one to _BIL_301Row.
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' Every row this table creates, through NewRow, New_BIL_301Row or a fill, is built
            ' here as a _BIL_301Row. That is what lets Item, New_BIL_301Row and FindByKey cast
            ' without InvalidCastException.
            Return New _BIL_301Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' This must name the same type that NewRowFromBuilder builds. DataTable uses it when
            ' it makes row arrays, for example for Select, so a mismatch breaks storing typed rows
            ' in those arrays.
            Return GetType(_BIL_301Row)
        End Function

        Public Function FindByKey(ByVal KeyDic As System.String, Sys_NumArc As System.String) As _BIL_301Row
            ' Rows.Find with an object array needs the table's primary key to be exactly two
            ' columns and matches by position: the first value against the first key column, the
            ' second against the second. If these arguments are swapped, or the key is defined in
            ' the other order, lookups miss without failing. With no primary key set, Find throws
            ' MissingPrimaryKeyException. With a key of a different length it throws
            ' ArgumentException. No match gives Nothing, which the cast passes through, so callers
            ' must test for it.
            Return CType(Me.Rows.Find(New Object() {KeyDic, Sys_NumArc}), _BIL_301Row)
        End Function

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _BIL_301Row
        Inherits DataRowBase

        ''' <summary>
        ''' Friend, so outside this assembly rows come only from the table through
        ''' NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The typed table is cached once. A DataRow never moves to another table, so the field
            ' never needs refreshing, and every property below reaches bridator column through it.
            Me.dtBIL_301 = CType(Me.Table, _BIL_301DataTable)
        End Sub

        Public Property FLAG() As System.String
            Get
                ' Every getter below follows one pattern. The raw value from the row indexer,
                ' which may be DBNull, goes to a DataRowBase helper together with the column name,
                ' and that helper decides what comes back. On a Deleted row the indexer throws
                ' DeletedRowInaccessibleException before the helper is reached.
                Return MyBase.GetFieldString(Me(Me.dtBIL_301.FLAGColumn), dtBIL_301.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                ' The setter first reads the field's current value through the row indexer. It
                ' then passes that value, the new value and the column name to SetField, not the
                ' column itself. Because the read comes first, on a Deleted row the setter throws
                ' DeletedRowInaccessibleException before SetField runs.
                MyBase.SetField(Me(dtBIL_301.FLAGColumn), Value, dtBIL_301.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_301.DatVarColumn), dtBIL_301.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                MyBase.SetField(Me(dtBIL_301.DatVarColumn), Value, dtBIL_301.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_301.OraVarColumn), dtBIL_301.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                MyBase.SetField(Me(dtBIL_301.OraVarColumn), Value, dtBIL_301.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_301.FlagEditColumn), dtBIL_301.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                MyBase.SetField(Me(dtBIL_301.FlagEditColumn), Value, dtBIL_301.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' KeyDic is the first half of the pair FindByKey searches by. Changing it on a row already
        ''' in the table changes which lookup finds that row. It can also clash with another row's
        ''' key when the primary key is set.
        ''' </summary>
        Public Property KeyDic() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_301.KeyDicColumn), dtBIL_301.KeyDicColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                MyBase.SetField(Me(dtBIL_301.KeyDicColumn), Value, dtBIL_301.KeyDicColumn.ColumnName)
            End Set
        End Property

        Public Property KeyRagSoc() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_301.KeyRagSocColumn), dtBIL_301.KeyRagSocColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                MyBase.SetField(Me(dtBIL_301.KeyRagSocColumn), Value, dtBIL_301.KeyRagSocColumn.ColumnName)
            End Set
        End Property

        Public Property KeyCodFis() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_301.KeyCodFisColumn), dtBIL_301.KeyCodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                MyBase.SetField(Me(dtBIL_301.KeyCodFisColumn), Value, dtBIL_301.KeyCodFisColumn.ColumnName)
            End Set
        End Property

        Public Property TipoSoc() As Short
            Get
                ' The value comes back as Short, so it always lies between -32768 and 32767.
                Return MyBase.GetFieldShort(Me(Me.dtBIL_301.TipoSocColumn), dtBIL_301.TipoSocColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' With Option Strict Off an Integer can be passed here without a cast, and it is
                ' narrowed at run time. So 32767 fits, but 40000 throws OverflowException before
                ' SetField is called.
                MyBase.SetField(Me(dtBIL_301.TipoSocColumn), Value, dtBIL_301.TipoSocColumn.ColumnName)
            End Set
        End Property

        Public Property ParIva() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_301.ParIvaColumn), dtBIL_301.ParIvaColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                MyBase.SetField(Me(dtBIL_301.ParIvaColumn), Value, dtBIL_301.ParIvaColumn.ColumnName)
            End Set
        End Property

        Public Property CodFis() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_301.CodFisColumn), dtBIL_301.CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                MyBase.SetField(Me(dtBIL_301.CodFisColumn), Value, dtBIL_301.CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property SubIns() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_301.SubInsColumn), dtBIL_301.SubInsColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                MyBase.SetField(Me(dtBIL_301.SubInsColumn), Value, dtBIL_301.SubInsColumn.ColumnName)
            End Set
        End Property

        Public Property Denom1() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_301.Denom1Column), dtBIL_301.Denom1Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                MyBase.SetField(Me(dtBIL_301.Denom1Column), Value, dtBIL_301.Denom1Column.ColumnName)
            End Set
        End Property

        Public Property Filler01() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_301.Filler01Column), dtBIL_301.Filler01Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                MyBase.SetField(Me(dtBIL_301.Filler01Column), Value, dtBIL_301.Filler01Column.ColumnName)
            End Set
        End Property

        Public Property ReddIrap() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_301.ReddIrapColumn), dtBIL_301.ReddIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' This has the same Short range as TipoSoc: a value above 32767 or below -32768
                ' throws OverflowException at the assignment, before SetField is reached.
                MyBase.SetField(Me(dtBIL_301.ReddIrapColumn), Value, dtBIL_301.ReddIrapColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
