Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Public Partial Class _BIL_001DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Typed accessors for this table's columns. Each returns the column object held by
        ''' this instance, so code that filters, sorts or binds by column gets the same object
        ''' that the table and bridator clones were built with. Rename or drop a property only
        ''' together with bridator backing field.
        ''' </summary>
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
        
        ''' <summary>
        ''' From here on, each role has the same eight columns in the same order: tax code,
        ''' residence municipality code, municipality, province, postal code, address, phone and
        ''' e-mail. The Amm group above starts at the province column. A new role should follow
        ''' this order so that code walking the groups side by side stays aligned.
        ''' </summary>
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
        ''' ColleLiqui has exactly five fixed slots, numbered 1 to 5, and there is no collection
        ''' behind them. A sixth person needs a new set of eight columns plus their accessors,
        ''' and any code that loops over the slots by number must have bridator upper bound raised.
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
        
        ''' <summary>
        ''' AmmiCon also has exactly five fixed slots, laid out like ColleLiqui. The same rule
        ''' applies: more than five people means new columns, not more rows.
        ''' </summary>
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
        
        ''' <summary>
        ''' This counts every row in the Rows collection, including rows marked Deleted that are
        ''' still waiting for AcceptChanges or RejectChanges. Rows taken out with
        ''' Remove_BIL_001Row are no longer counted. A loop from 0 to Count - 1 can therefore
        ''' reach deleted rows.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The index must be between 0 and Count - 1, or Rows(index) throws
        ''' IndexOutOfRangeException. A row marked Deleted is still returned here, but reading
        ''' bridator fields through the typed properties throws DeletedRowInaccessibleException,
        ''' because they read the current version.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _BIL_001Row
            Get
                Return CType(Me.Rows(index),_BIL_001Row)
            End Get
        End Property
        
        ''' <summary>
        ''' Returns an empty copy of the table with the same schema and constraints, typed as
        ''' this class. Code that copies this table through DataTable.Clone reaches this
        ''' override.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            ' The base Clone copies structure only and no rows. Callers that need the data too
            ' must use Copy or import the rows.
            Dim dtClone As _BIL_001DataTable = CType(MyBase.Clone,_BIL_001DataTable)
            ' InitVars runs on the copy before it is returned, so that bridator column fields are
            ' set before any accessor or row property reads them.
            dtClone.InitVars
            Return dtClone
        End Function
        
        ''' <summary>
        ''' The new row is detached. It has the table's schema and defaults but is not part of
        ''' Rows, is not counted, and cannot be found by FindByKey until it is passed to
        ''' Add_BIL_001Row. The cast holds because NewRowFromBuilder creates only _BIL_001Row
        ''' instances.
        ''' </summary>
        Public Function New_BIL_001Row() As _BIL_001Row
            Return CType(Me.NewRow,_BIL_001Row)
        End Function
        
        ''' <summary>
        ''' Rows.Remove drops the row from the collection at once instead of marking it Deleted.
        ''' The row leaves no pending deletion, so an adapter update will not delete it from the
        ''' data source. Use the row's Delete method when the deletion has to be saved. The row
        ''' must belong to this table.
        ''' </summary>
        Public Sub Remove_BIL_001Row(ByVal row As _BIL_001Row)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Rows.Add fails when the row belongs to another table or is already in this one. It
        ''' also fails when the row breaks a constraint, for example a duplicate primary key
        ''' value raises ConstraintException. Build the row with New_BIL_001Row so that it has
        ''' this table's schema.
        ''' </summary>
        Public Sub Add_BIL_001Row(ByVal row As _BIL_001Row)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Lets For Each run directly over the table. The items are the Rows entries typed as
        ''' DataRow. A loop variable of type _BIL_001Row works because every row is built by
        ''' NewRowFromBuilder. Deleted rows are included. Adding or removing rows during the
        ''' loop invalidates the enumerator.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' ADO.NET calls this whenever the table creates a row, including through NewRow, Load
        ''' and adapter Fill. That makes every row in this table a _BIL_001Row, which the casts
        ''' in Item, New_BIL_001Row and FindByKey depend on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _BIL_001Row(builder)
        End Function
        
        ''' <summary>
        ''' ADO.NET uses this type to build the arrays returned by Select and GetErrors, so
        ''' those arrays can be cast to _BIL_001Row(). It must stay consistent with the row type
        ''' made in NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_BIL_001Row)
        End Function
        
        ''' <summary>
        ''' Looks up one row by primary key value. The single-element array means the table's
        ''' primary key must be exactly one column, and that column's value is compared with
        ''' KeyDic.
        ''' </summary>
        Public Function FindByKey(ByVal KeyDic As String) As _BIL_001Row
            ' Rows.Find throws MissingPrimaryKeyException when no primary key is set, and
            ' ArgumentException when the key has more than one column. When nothing matches it
            ' returns Nothing, and the cast passes Nothing through, so callers must check the
            ' result before using it. Rows added but not yet accepted are found as well.
            Return CType(Me.Rows.Find(New Object() {KeyDic}),_BIL_001Row)
        End Function
    End Class
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Partial Class _BIL_001Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' The constructor is Friend so that rows are created only through the table's builder,
        ''' which supplies the table and schema, and never as free-standing objects.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is already set by the builder at this point. The cast requires the
            ' owning table to be _BIL_001DataTable, which holds because only bridator
            ' NewRowFromBuilder creates this row type.
            Me.dtBIL_001 = CType(Me.Table,_BIL_001DataTable)
        End Sub
        
        ''' <summary>
        ''' Every typed property follows the same pattern. It reads or writes the value through
        ''' the row's indexer and hands the column name to the base helper along with the value.
        ''' A new property should do the same, so that conversion and any reporting done by the
        ''' helper stay consistent across fields.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.FLAGColumn), Me.dtBIL_001.FLAGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.FLAGColumn), value, Me.dtBIL_001.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatVarColumn), Me.dtBIL_001.DatVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatVarColumn), value, Me.dtBIL_001.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.OraVarColumn), Me.dtBIL_001.OraVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.OraVarColumn), value, Me.dtBIL_001.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.FlagEditColumn), Me.dtBIL_001.FlagEditColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.FlagEditColumn), value, Me.dtBIL_001.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' If KeyDic is the primary key column, setting a value that another row in the table
        ''' already has raises ConstraintException while constraints are enforced. Changing it
        ''' on an added row also changes what FindByKey will match.
        ''' </summary>
        Public Property KeyDic() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.KeyDicColumn), Me.dtBIL_001.KeyDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.KeyDicColumn), value, Me.dtBIL_001.KeyDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyRagSoc() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.KeyRagSocColumn), Me.dtBIL_001.KeyRagSocColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.KeyRagSocColumn), value, Me.dtBIL_001.KeyRagSocColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyCodFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.KeyCodFisColumn), Me.dtBIL_001.KeyCodFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.KeyCodFisColumn), value, Me.dtBIL_001.KeyCodFisColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' TipoSoc is a Short, so bridator range is -32768 to 32767. This file is compiled with
        ''' Option Strict Off, so a wider integer is narrowed when assigned, and a value outside
        ''' the range throws OverflowException at the call site. For example, 40000 fails, while
        ''' 32767 is accepted.
        ''' </summary>
        Public Property TipoSoc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.TipoSocColumn), Me.dtBIL_001.TipoSocColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.TipoSocColumn), value, Me.dtBIL_001.TipoSocColumn.ColumnName)
            End Set
        End Property
        
        Public Property ParIva() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ParIvaColumn), Me.dtBIL_001.ParIvaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ParIvaColumn), value, Me.dtBIL_001.ParIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodFisColumn), Me.dtBIL_001.CodFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodFisColumn), value, Me.dtBIL_001.CodFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property SubIns() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SubInsColumn), Me.dtBIL_001.SubInsColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.SubInsColumn), value, Me.dtBIL_001.SubInsColumn.ColumnName)
            End Set
        End Property
        
        Public Property Denom1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.Denom1Column), Me.dtBIL_001.Denom1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.Denom1Column), value, Me.dtBIL_001.Denom1Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler01() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.Filler01Column), Me.dtBIL_001.Filler01Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.Filler01Column), value, Me.dtBIL_001.Filler01Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' ReddIrap is also a Short, with the same -32768 to 32767 range and the same implicit
        ''' narrowing. Assigning 32768 or more, or less than -32768, throws OverflowException
        ''' rather than wrapping around.
        ''' </summary>
        Public Property ReddIrap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.ReddIrapColumn), Me.dtBIL_001.ReddIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ReddIrapColumn), value, Me.dtBIL_001.ReddIrapColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
