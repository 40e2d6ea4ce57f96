Option Strict Off
Option Explicit On

Partial Public Class ds750_185
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_185DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Public ReadOnly Property NaturaCessione_009Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_009
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_010Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_010
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_011Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_011
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_012Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_012
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_013Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_013
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_014Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_014
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_015Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_015
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_016Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_016
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_017Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_017
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_018Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_018
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_019Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_019
            End Get
        End Property
        
        ''' <summary>
        ''' This returns the column object itself, not a copy. Changes to bridator settings affect every
        ''' row in the table.
        ''' </summary>
        Public ReadOnly Property ImpN17c40Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c40
            End Get
        End Property
        
        Public ReadOnly Property QuotaN17c40Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c40
            End Get
        End Property
        
        Public ReadOnly Property ImpN17c41Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c41
            End Get
        End Property
        
        Public ReadOnly Property QuotaN17c41Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c41
            End Get
        End Property
        
        Public ReadOnly Property ImpN17c42Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c42
            End Get
        End Property
        
        Public ReadOnly Property QuotaN17c42Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c42
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Sys_ProcessIdColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_ProcessId
            End Get
        End Property
        
        Public ReadOnly Property Sys_UserNumberColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_UserNumber
            End Get
        End Property
        
        ''' <summary>
        ''' Rows also holds rows marked Deleted until changes are accepted, so this count includes
        ''' them. Reading a field of such a row through the typed properties throws.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' An index outside 0 to Count - 1 throws, as Rows(index) does. Rows marked Deleted are
        ''' included in the indexing.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_185Row
            Get
                Return CType(Me.Rows(index),_750_185Row)
            End Get
        End Property
        
        ''' <summary>
        ''' The column fields are per instance, so a clone has to rebind them through InitVars
        ''' before any column property or row accessor is used on it. Without that step the clone's
        ''' typed properties would not point at the clone's own columns.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            ' MyBase.Clone copies the schema only, with no rows, and creates the copy as this
            ' typed table. That makes the cast succeed.
            Dim cln As _750_185DataTable = CType(MyBase.Clone,_750_185DataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The new row has the table's schema but stays detached: it is not in Rows and FindByKey
        ''' cannot see it until Add_750_185Row is called.
        ''' </summary>
        Public Function New_750_185Row() As _750_185Row
            Return CType(Me.NewRow,_750_185Row)
        End Function
        
        ''' <summary>
        ''' Rows.Remove detaches the row instead of leaving it in the Deleted state. Change tracking
        ''' therefore has no deletion to report for it afterwards.
        ''' </summary>
        Public Sub Remove_750_185Row(ByVal row As _750_185Row)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Add throws if the row already belongs to a table, including this one. It also throws if
        ''' the row breaks a constraint such as a duplicate primary key. The row must come from
        ''' New_750_185Row on this table.
        ''' </summary>
        Public Sub Add_750_185Row(ByVal row As _750_185Row)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Enumeration yields the rows as Object, so callers cast each one to _750_185Row. It also
        ''' yields rows marked Deleted. Adding or removing rows while enumerating throws.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Every row the table creates comes through here, whether from NewRow, Add or a data load.
        ''' That is why every row in Rows is a _750_185Row, and why the CType casts in Item,
        ''' New_750_185Row and FindByKey succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_185Row(builder)
        End Function
        
        ''' <summary>
        ''' The base table uses this type when it builds typed row arrays, for example the results
        ''' of Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_185Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_185Row
            ' Rows.Find matches these five values against the table's primary key columns in key
            ' order, so the array order here must follow the key definition. It returns Nothing
            ' when no row matches. It throws if the table has no primary key or if the key has a
            ' different number of columns.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}),_750_185Row)
        End Function
    End Class
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_185Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Only the table's row builder can create a row, because the constructor is Friend. The
        ''' owning table is cached once as the typed table so that every accessor below can reach
        ''' the column fields.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is fixed for the row's lifetime, so caching it here stays valid after the
            ' row is added or removed.
            Me.dt750_185 = CType(Me.Table,_750_185DataTable)
        End Sub
        
        ''' <summary>
        ''' Each getter and setter passes the column name along with the value, so the base
        ''' accessors receive the column identity with every read and write.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.FLAGColumn), dt750_185.FLAGColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.FLAGColumn), value, dt750_185.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ChiavePadreColumn), dt750_185.ChiavePadreColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ChiavePadreColumn), value, dt750_185.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ChiaveCustomColumn), dt750_185.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ChiaveCustomColumn), value, dt750_185.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveMov() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ChiaveMovColumn), dt750_185.ChiaveMovColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ChiaveMovColumn), value, dt750_185.ChiaveMovColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodFis() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.CodFisColumn), dt750_185.CodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.CodFisColumn), value, dt750_185.CodFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognNom() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.CognNomColumn), dt750_185.CognNomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.CognNomColumn), value, dt750_185.CognNomColumn.ColumnName)
            End Set
        End Property
        
        Public Property Qualifica() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.QualificaColumn), dt750_185.QualificaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.QualificaColumn), value, dt750_185.QualificaColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatNas() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.DatNasColumn), dt750_185.DatNasColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.DatNasColumn), value, dt750_185.DatNasColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sesso() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.SessoColumn), dt750_185.SessoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.SessoColumn), value, dt750_185.SessoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComNas() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ComNasColumn), dt750_185.ComNasColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ComNasColumn), value, dt750_185.ComNasColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProNas() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ProNasColumn), dt750_185.ProNasColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ProNasColumn), value, dt750_185.ProNasColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndRes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.IndResColumn), dt750_185.IndResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.IndResColumn), value, dt750_185.IndResColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapRes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.CapResColumn), dt750_185.CapResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.CapResColumn), value, dt750_185.CapResColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComRes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ComResColumn), dt750_185.ComResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ComResColumn), value, dt750_185.ComResColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProRes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ProResColumn), dt750_185.ProResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ProResColumn), value, dt750_185.ProResColumn.ColumnName)
            End Set
        End Property
        
        Public Property Part() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_185.PartColumn), dt750_185.PartColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Decimal)(MyBase.Item(dt750_185.PartColumn), value, dt750_185.PartColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The plain Part getter always passes False as the flag. This overload hands the caller's
        ''' bolNegative to GetFieldDec unchanged, and it has no setter.
        ''' </summary>
        Public ReadOnly Property Part(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_185.PartColumn), dt750_185.PartColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The three credit slots 001 to 003 are parallel groups of code, year, amount and quota. A
        ''' change to one slot's accessors should be repeated in the other two.
        ''' </summary>
        Public Property CodCred_001() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.CodCred_001Column), dt750_185.CodCred_001Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.CodCred_001Column), value, dt750_185.CodCred_001Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The reference year is kept as a String, so it is compared and stored as text, not as a
        ''' number.
        ''' </summary>
        Public Property AnnoRif_001() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.AnnoRif_001Column), dt750_185.AnnoRif_001Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.AnnoRif_001Column), value, dt750_185.AnnoRif_001Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Amounts and quotas are read and written as Long, while Part uses Decimal. A value with a
        ''' fractional part does not fit these columns' accessors.
        ''' </summary>
        Public Property ImpDistr_001() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.ImpDistr_001Column), dt750_185.ImpDistr_001Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_185.ImpDistr_001Column), value, dt750_185.ImpDistr_001Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The plain ImpDistr_001 getter always passes False. This read-only overload forwards the
        ''' caller's flag instead. Slots 002 and 003 and the Quota properties follow the same pair
        ''' pattern.
        ''' </summary>
        Public ReadOnly Property ImpDistr_001(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.ImpDistr_001Column), dt750_185.ImpDistr_001Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_001() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.Quota_001Column), dt750_185.Quota_001Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_185.Quota_001Column), value, dt750_185.Quota_001Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_001(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.Quota_001Column), dt750_185.Quota_001Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_002() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.CodCred_002Column), dt750_185.CodCred_002Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.CodCred_002Column), value, dt750_185.CodCred_002Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_002() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.AnnoRif_002Column), dt750_185.AnnoRif_002Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.AnnoRif_002Column), value, dt750_185.AnnoRif_002Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_002() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.ImpDistr_002Column), dt750_185.ImpDistr_002Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_185.ImpDistr_002Column), value, dt750_185.ImpDistr_002Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_002(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.ImpDistr_002Column), dt750_185.ImpDistr_002Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_002() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.Quota_002Column), dt750_185.Quota_002Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_185.Quota_002Column), value, dt750_185.Quota_002Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_002(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.Quota_002Column), dt750_185.Quota_002Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CodCred_003() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.CodCred_003Column), dt750_185.CodCred_003Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.CodCred_003Column), value, dt750_185.CodCred_003Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_003() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.AnnoRif_003Column), dt750_185.AnnoRif_003Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.AnnoRif_003Column), value, dt750_185.AnnoRif_003Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_003() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.ImpDistr_003Column), dt750_185.ImpDistr_003Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_185.ImpDistr_003Column), value, dt750_185.ImpDistr_003Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_003(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.ImpDistr_003Column), dt750_185.ImpDistr_003Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_003() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.Quota_003Column), dt750_185.Quota_003Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_185.Quota_003Column), value, dt750_185.Quota_003Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_003(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.Quota_003Column), dt750_185.Quota_003Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
