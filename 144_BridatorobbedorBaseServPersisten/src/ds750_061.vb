' Defines a typed DataSet that holds one table, "750_061", together with the typed table and typed
' row classes for it. A new instance builds the table through InitClass. The deserialization
' constructor instead rebuilds the table from a schema string, merges it in, and then binds the
' column fields through InitVars. Both Clone overrides also call InitVars, because every typed
' accessor reads its column through those fields. Row properties find their column through the
' owning table's fields and hand the stored value to base-class helpers, so those fields must be
' bound before any row property is used.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

#Region " ds750_061 "

''' <summary>
''' Typed DataSet holding the single table 750_061 of annual fee records. Bridator constructors, InitVars
''' and Clone keep the typed field bound to the table actually held.
''' </summary>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_061
    Inherits DataSetBase
#Region " Variabili "
    ' TABELLE
    Private dt750_061 As _750_061DataTable
#End Region
#Region " Costruttore "
    ''' <summary>
    ''' InitClass builds the typed table, bridator columns and bridator unique constraint, so a new instance
    ''' is ready to use.
    ''' </summary>
    Public Sub New()

        MyBase.New()
        InitClass()


    End Sub
    ' Viene utilizzata solamente nella deserializzazione
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)

        ' The base constructor is called without the serialization info, so this constructor reads
        ' both the schema and the data from it itself.
        MyBase.New()

        ' The schema string decides the path. If it is present, the table is rebuilt from it. If
        ' it is Nothing, InitClass builds the default table, and the stored data is still loaded
        ' afterwards.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As New DataSet
            ' The schema is read into a separate DataSet so that bridator table can be rebuilt as the
            ' typed table and then merged in.
            ds.ReadXmlSchema(New Xml.XmlTextReader(New IO.StringReader(strSchema)))

            ' A schema without a table named "750_061" adds no typed table. InitVars then leaves
            ' the field as Nothing, and the column accessors cannot be used.
            If (Not (ds.Tables("750_061")) Is Nothing) Then
                Me.Tables.Add(New _750_061DataTable(ds.Tables("750_061")))
            End If

            ' The name and the constraint setting are copied from the stored schema before the
            ' merge, so the rebuilt DataSet matches what was serialized rather than the values
            ' InitClass would set.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add is what gives the typed table bridator columns on this
            ' path. The table constructor that takes a DataTable builds only an empty table with
            ' the right name. With preserveChanges set to False, the incoming schema and values
            ' win.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' This must follow the merge. Before it, the typed table has no columns for its column
            ' fields to point to.
            InitVars()
        Else
            ' Without a schema, the table and its constraint come from InitClass exactly as they
            ' do for a new instance.
            InitClass()
        End If

        ' GetSerializationData is the DataSet method that loads the serialized content into the
        ' tables. It runs on both branches, after the table exists, so the data has somewhere to
        ' go.
        Me.GetSerializationData(info, context)

    End Sub

    ''' <summary>
    ''' The table is found by name, not by type. If the table is missing, or is not a
    ''' _750_061DataTable, the cast fails or the field stays Nothing, and the table-level InitVars
    ''' is skipped.
    ''' </summary>
    Friend Sub InitVars()

        dt750_061 = CType(MyBase.Tables("750_061"), _750_061DataTable)
        If Not dt750_061 Is Nothing Then dt750_061.InitVars()

    End Sub

    ''' <summary>
    ''' The order matters: the table's own InitClass, run from its constructor, creates the columns
    ''' and the unique key, and only then is the table added to this DataSet. EnforceConstraints is
    ''' True, so the five-column key is checked while rows are loaded.
    ''' </summary>
    Private Sub InitClass()

        MyBase.DataSetName = "ds750_061"
        MyBase.EnforceConstraints = True

        dt750_061 = New _750_061DataTable()
        MyBase.Tables.Add(dt750_061)


    End Sub

    ''' <summary>
    ''' Returning False keeps the Tables collection from being serialized as a property. The typed
    ''' class creates its own table, so copying that collection would duplicate it.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' Relations are excluded the same way. The table defines no relations here.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean

        Return False

    End Function
#End Region
#Region " Funzioni Pubbliche "

    ''' <summary>
    ''' The match is on the exact runtime type, not on subclasses. For example, passing
    ''' GetType(_750_061DataTable) returns this DataSet's table, while passing
    ''' GetType(DataTableBase) matches nothing and returns Nothing. A table whose exact type matches
    ''' but does not derive from DataTableBase would make the CType throw.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase

        For Each dt As DataTable In MyBase.Tables
            If Object.Equals(dt.GetType, objtype) Then Return CType(dt, DataTableBase)
        Next

        Return Nothing
    End Function
#End Region
#Region " Proprieta' Tabelle "
    ''' <summary>
    ''' This returns the field, not a fresh lookup. After anything that replaces the table, call
    ''' InitVars so the property does not keep pointing at a table that is no longer held.
    ''' </summary>
    Public ReadOnly Property _750_061() As _750_061DataTable
        Get
            Return dt750_061
        End Get
    End Property
#End Region
#Region " Clone Function "

    ''' <summary>
    ''' The clone holds bridator own table, so bridator typed field must be rebound to that table before use.
    ''' </summary>
    Public Overrides Function Clone() As DataSet

        ' DataSet.Clone copies the structure without rows. The result is cast back to this typed
        ' class so that InitVars can rebind its field.
        Dim da750_061 As ds750_061 = CType(MyBase.Clone, ds750_061)
        da750_061.InitVars()

        Return da750_061

    End Function

#End Region
    ''' <summary>
    ''' A typed table with a fixed column layout. Each column's DataColumn is cached in a field, so
    ''' typed rows and callers can reach it without a lookup by name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_061DataTable
        Inherits DataTableBase
        Implements IEnumerable

#Region " Variabili "
        ''' <summary>
        ''' These fields are filled by InitClass on a new table, or by InitVars after a merge or
        ''' clone. A name lookup that finds nothing leaves the field as Nothing.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCalc_Cam As DataColumn
        Private dcPercMagg As DataColumn
        Private dcCodEnteLoc As DataColumn
        Private dcImpMagg As DataColumn
        Private dcImpEstere As DataColumn
        Private dcDirCamDovuto As DataColumn
        Private dcDirCamVers As DataColumn
        Private dcDirCamUniLoc As DataColumn
        Private dcNumUni As DataColumn
        Private dcPromemoria As DataColumn
        Private dcUnLocAperta As DataColumn
        Private dcO_DirCamVers As DataColumn
        Private dcI_DirCamVers As DataColumn
        Private dcPagato As DataColumn
        Private dcDirCamDovNoMagg As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn
#End Region
#Region " Costruttori e Inizializzazione "
        ' Viene utilizzata internamente per la creazione della Tabella
        Friend Sub New()

            ' "750_061" is the name both DataSet constructors and InitVars use to look the table
            ' up, so it must not change on bridator own.
            MyBase.New("750_061")
            ' InitClass runs before the property assignments below, so the columns and the unique
            ' key exist from the moment the table is created.
            InitClass()

            ' These five settings are the same in both constructors. They are properties of the
            ' base table class, and the values are kept exactly as written here.
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub

        ''' <summary>
        ''' Only the name is taken from the given table, and InitClass is not called. The table
        ''' therefore starts without columns, and its column fields stay Nothing until InitVars runs
        ''' after the DataSet merge.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)

            MyBase.New(table.TableName)

            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub

        ' InitVars Inizializzazione Variabili
        Friend Sub InitVars()

            ' Get della colonna relativamente alla tabella
            dcFLAG = MyBase.Columns("FLAG")
            ' Each lookup is by exact column name. The names must match the ones InitClass uses,
            ' or a merged or cloned table will have unbound fields.
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcCalc_Cam = MyBase.Columns("Calc_Cam")
            dcPercMagg = MyBase.Columns("PercMagg")
            dcCodEnteLoc = MyBase.Columns("CodEnteLoc")
            dcImpMagg = MyBase.Columns("ImpMagg")
            dcImpEstere = MyBase.Columns("ImpEstere")
            dcDirCamDovuto = MyBase.Columns("DirCamDovuto")
            dcDirCamVers = MyBase.Columns("DirCamVers")
            dcDirCamUniLoc = MyBase.Columns("DirCamUniLoc")
            dcNumUni = MyBase.Columns("NumUni")
            dcPromemoria = MyBase.Columns("Promemoria")
            dcUnLocAperta = MyBase.Columns("UnLocAperta")
            dcO_DirCamVers = MyBase.Columns("O_DirCamVers")
            dcI_DirCamVers = MyBase.Columns("I_DirCamVers")
            dcPagato = MyBase.Columns("Pagato")
            dcDirCamDovNoMagg = MyBase.Columns("DirCamDovNoMagg")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")

        End Sub
        ' Init Della Classe
        Private Sub InitClass()

            ' Allocazione delle Colonne e Personalizzazione
            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
            ' MaxLength is enforced when a value is stored. For example, setting FLAG to "AB"
            ' (length 2 against a maximum of 1) is rejected with an ArgumentException.
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)

            dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)

            dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)

            dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)

            dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(String), Nothing, MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            ' The "PK" extended property is added to only three columns, even though the unique
            ' key below spans five. Code that reads this marker sees only those three.
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreDic)

            dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(String), Nothing, MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreCustom)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)

            ' Calc_Cam is a Short column. Its row setter accepts only 0 or 1.
            dcCalc_Cam = New DataColumn("Calc_Cam", GetType(Short), Nothing, MappingType.Element)
            MyBase.Columns.Add(dcCalc_Cam)

            dcPercMagg = New DataColumn("PercMagg", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(dcPercMagg)

            dcCodEnteLoc = New DataColumn("CodEnteLoc", GetType(String), Nothing, MappingType.Element)
            dcCodEnteLoc.MaxLength = 2
            MyBase.Columns.Add(dcCodEnteLoc)

            dcImpMagg = New DataColumn("ImpMagg", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(dcImpMagg)

            dcImpEstere = New DataColumn("ImpEstere", GetType(String), Nothing, MappingType.Element)
            dcImpEstere.MaxLength = 1
            MyBase.Columns.Add(dcImpEstere)

            dcDirCamDovuto = New DataColumn("DirCamDovuto", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(dcDirCamDovuto)

            dcDirCamVers = New DataColumn("DirCamVers", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(dcDirCamVers)

            dcDirCamUniLoc = New DataColumn("DirCamUniLoc", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(dcDirCamUniLoc)

            dcNumUni = New DataColumn("NumUni", GetType(Short), Nothing, MappingType.Element)
            MyBase.Columns.Add(dcNumUni)

            dcPromemoria = New DataColumn("Promemoria", GetType(String), Nothing, MappingType.Element)
            ' At 70 characters, Promemoria is the longest text column. Every other string column
            ' allows at most 6.
            dcPromemoria.MaxLength = 70
            MyBase.Columns.Add(dcPromemoria)

            dcUnLocAperta = New DataColumn("UnLocAperta", GetType(String), Nothing, MappingType.Element)
            dcUnLocAperta.MaxLength = 1
            MyBase.Columns.Add(dcUnLocAperta)

            dcO_DirCamVers = New DataColumn("O_DirCamVers", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(dcO_DirCamVers)

            dcI_DirCamVers = New DataColumn("I_DirCamVers", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(dcI_DirCamVers)

            dcPagato = New DataColumn("Pagato", GetType(String), Nothing, MappingType.Element)
            dcPagato.MaxLength = 1
            MyBase.Columns.Add(dcPagato)

            dcDirCamDovNoMagg = New DataColumn("DirCamDovNoMagg", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(dcDirCamDovNoMagg)

            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)

            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, MappingType.Element)
            ' Sys_Identity cannot be null and numbers itself. In a new table the first row gets 1
            ' and the next gets 2, so rows that share the other four key values still differ.
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)

            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Integer), Nothing, MappingType.Element)
            ' Sys_NumDic cannot be null and has no default. A row must get a value here before it
            ' is added, or Rows.Add throws NoNullAllowedException.
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)

            ' Creazione dei vincoli
            MyBase.Constraints.Add(New UniqueConstraint("Uqc750_061", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))

        End Sub
#End Region
#Region " Proprieta' Colonne "
        ''' <summary>
        ''' Every column property returns the cached field. The field is Nothing until InitClass or
        ''' InitVars has bound it.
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
        Public ReadOnly Property ChiavePadreDicColumn() As DataColumn
            Get
                Return dcChiavePadreDic
            End Get
        End Property

        Public ReadOnly Property ChiavePadreCustomColumn() As DataColumn
            Get
                Return dcChiavePadreCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property Calc_CamColumn() As DataColumn
            Get
                Return dcCalc_Cam
            End Get
        End Property

        Public ReadOnly Property PercMaggColumn() As DataColumn
            Get
                Return dcPercMagg
            End Get
        End Property

        Public ReadOnly Property CodEnteLocColumn() As DataColumn
            Get
                Return dcCodEnteLoc
            End Get
        End Property

        Public ReadOnly Property ImpMaggColumn() As DataColumn
            Get
                Return dcImpMagg
            End Get
        End Property

        Public ReadOnly Property ImpEstereColumn() As DataColumn
            Get
                Return dcImpEstere
            End Get
        End Property

        Public ReadOnly Property DirCamDovutoColumn() As DataColumn
            Get
                Return dcDirCamDovuto
            End Get
        End Property

        Public ReadOnly Property DirCamVersColumn() As DataColumn
            Get
                Return dcDirCamVers
            End Get
        End Property

        Public ReadOnly Property DirCamUniLocColumn() As DataColumn
            Get
                Return dcDirCamUniLoc
            End Get
        End Property

        Public ReadOnly Property NumUniColumn() As DataColumn
            Get
                Return dcNumUni
            End Get
        End Property

        Public ReadOnly Property PromemoriaColumn() As DataColumn
            Get
                Return dcPromemoria
            End Get
        End Property

        Public ReadOnly Property UnLocApertaColumn() As DataColumn
            Get
                Return dcUnLocAperta
            End Get
        End Property

        Public ReadOnly Property O_DirCamVersColumn() As DataColumn
            Get
                Return dcO_DirCamVers
            End Get
        End Property

        Public ReadOnly Property I_DirCamVersColumn() As DataColumn
            Get
                Return dcI_DirCamVers
            End Get
        End Property

        Public ReadOnly Property PagatoColumn() As DataColumn
            Get
                Return dcPagato
            End Get
        End Property

        Public ReadOnly Property DirCamDovNoMaggColumn() As DataColumn
            Get
                Return dcDirCamDovNoMagg
            End Get
        End Property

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
#End Region
#Region " Custom "

        ''' <summary>
        ''' This counts the rows in the Rows collection, including rows marked deleted that have not
        ''' been accepted yet.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' The row comes from the Rows collection by position, and its type is assured by
        ''' NewRowFromBuilder. An index outside 0 to Count minus 1 throws from the collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_061Row

            Get
                Return CType(Me.Rows(index), _750_061Row)
            End Get

        End Property

        ''' <summary>
        ''' The cloned table gets bridator own columns, so bridator column fields are rebound by InitVars
        ''' before the clone is returned.
        ''' </summary>
        Public Overrides Function Clone() As DataTable

            ' The base Clone copies the columns and constraints without any rows. The cached
            ' column fields are set again by InitVars, so that they point to the clone's columns.
            Dim da As _750_061DataTable = CType(MyBase.Clone, _750_061DataTable)
            da.InitVars()
            Return da

        End Function

        ''' <summary>
        ''' The returned row is detached and already holds bridator Sys_Identity. Nothing is in the table
        ''' until Add_750_061Row is called.
        ''' </summary>
        Public Function New_750_061Row() As _750_061Row
            ' NewRow calls NewRowFromBuilder below, which is why this cast to _750_061Row holds.
            Return CType(Me.NewRow, _750_061Row)
        End Function

        Public Sub Remove_750_061Row(ByVal row As _750_061Row)
            ' Rows.Remove takes the row out at once instead of marking it deleted, so no deletion
            ' is recorded among the table's pending changes.
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Shadows hides any base member of the same name. Adding a row that was created by another
        ''' table, or that is already in this one, throws an ArgumentException.
        ''' </summary>
        Public Shadows Sub Add_750_061Row(ByVal row As _750_061Row)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' This enumerates the Rows collection. Each item is a _750_061Row, because every row
            ' is created through NewRowFromBuilder.
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' DataTable calls this whenever it creates a row, including inside NewRow and while
        ''' loading data, so every row in this table is a _750_061Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_061Row(builder)
        End Function

        ''' <summary>
        ''' This reports the row class to DataTable, so it matches the type that NewRowFromBuilder
        ''' creates.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_061Row)
        End Function

        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Int32) As _750_061Row
            ' The values must follow the key order set in InitClass: the three Chiave columns,
            ' then Sys_NumArc, then Sys_Identity. Rows.Find returns Nothing when no row matches,
            ' and throws if the table has no primary key.
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_061Row)
        End Function

#End Region
    End Class
    ''' <summary>
    ''' A typed row. Each property takes its column from the owning table's cached fields and
    ''' converts the stored value through helpers of DataRowBase.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
Public Class _750_061Row
        Inherits DataRowBase

        ' Tabella di Riferimento
        Private dt750_061 As _750_061DataTable
        ' Costruttore
        Friend Sub New(ByVal rb As DataRowBuilder)
            ' The builder ties the row to the table that creates it, so Table is already set here
            ' and can be cast to the typed table.
            MyBase.New(rb)
            ' The owning table is captured once, since a row belongs to one table for bridator whole
            ' life.
            Me.dt750_061 = CType(Table, _750_061DataTable)
        End Sub
#Region " Proprieta' "
        Public Property FLAG() As String
            Get
                ' Every getter follows this pattern: it reads the raw value, asks GetFieldString
                ' for the typed result, and then writes objValue back to the column. Any change
                ' the helper makes to objValue is therefore stored in the row.
                Dim objCol As DataColumn = dt750_061.FLAGColumn
                Dim objValue As Object = Me(objCol)
                Dim strString As String = GetFieldString(objValue, dt750_061.FLAGColumn.ColumnName)
                Me(objCol) = objValue
                Return strString
            End Get
            Set(ByVal Value As String)
                ' Every setter passes the current value and the new one to SetField. SetField
                ' decides what goes into objValue, and that result is written back, so MaxLength
                ' and null rules apply at that write.
                Dim objCol As DataColumn = dt750_061.FLAGColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.FLAGColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property DatVar() As String
            Get
                Dim objCol As DataColumn = dt750_061.DatVarColumn
                Dim objValue As Object = Me(objCol)
                Dim strString As String = GetFieldString(objValue, dt750_061.DatVarColumn.ColumnName)
                Me(objCol) = objValue
                Return strString
            End Get
            Set(ByVal Value As String)
                Dim objCol As DataColumn = dt750_061.DatVarColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.DatVarColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property OraVar() As String
            Get
                Dim objCol As DataColumn = dt750_061.OraVarColumn
                Dim objValue As Object = Me(objCol)
                Dim strString As String = GetFieldString(objValue, dt750_061.OraVarColumn.ColumnName)
                Me(objCol) = objValue
                Return strString
            End Get
            Set(ByVal Value As String)
                Dim objCol As DataColumn = dt750_061.OraVarColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.OraVarColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                Dim objCol As DataColumn = dt750_061.FlagEditColumn
                Dim objValue As Object = Me(objCol)
                Dim strString As String = GetFieldString(objValue, dt750_061.FlagEditColumn.ColumnName)
                Me(objCol) = objValue
                Return strString
            End Get
            Set(ByVal Value As String)
                Dim objCol As DataColumn = dt750_061.FlagEditColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.FlagEditColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property ChiavePadreDic() As String
            Get
                Dim objCol As DataColumn = dt750_061.ChiavePadreDicColumn
                Dim objValue As Object = Me(objCol)
                Dim strString As String = GetFieldString(objValue, dt750_061.ChiavePadreDicColumn.ColumnName)
                Me(objCol) = objValue
                Return strString
            End Get
            Set(ByVal Value As String)
                Dim objCol As DataColumn = dt750_061.ChiavePadreDicColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.ChiavePadreDicColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property ChiavePadreCustom() As String
            Get
                Dim objCol As DataColumn = dt750_061.ChiavePadreCustomColumn
                Dim objValue As Object = Me(objCol)
                Dim strString As String = GetFieldString(objValue, dt750_061.ChiavePadreCustomColumn.ColumnName)
                Me(objCol) = objValue
                Return strString
            End Get
            Set(ByVal Value As String)
                Dim objCol As DataColumn = dt750_061.ChiavePadreCustomColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.ChiavePadreCustomColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                Dim objCol As DataColumn = dt750_061.ChiaveCustomColumn
                Dim objValue As Object = Me(objCol)
                Dim strString As String = GetFieldString(objValue, dt750_061.ChiaveCustomColumn.ColumnName)
                Me(objCol) = objValue
                Return strString
            End Get
            Set(ByVal Value As String)
                Dim objCol As DataColumn = dt750_061.ChiaveCustomColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.ChiaveCustomColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        ''' <summary>
        ''' Calc_Cam and NumUni are read through GetFieldShort, which matches their Short column
        ''' type. All other Short values go through the same read-back pattern.
        ''' </summary>
        Public Property Calc_Cam() As Short
            Get
                Dim objCol As DataColumn = dt750_061.Calc_CamColumn
                Dim objValue As Object = Me(objCol)
                Dim intInteger As Short = GetFieldShort(objValue, dt750_061.Calc_CamColumn.ColumnName)
                Me(objCol) = objValue
                Return intInteger
            End Get
            Set(ByVal Value As Short)
                ' The check looks for the number's text inside "0|1". For example, 1 gives "1",
                ' which is found, so the value is stored. A value of 2 gives "2", which is not
                ' found, so a message box is shown and the column keeps its old value. Negative
                ' values and values of two or more digits are never found either.
                If "0|1".Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Cam della tabella 750_061", Value.ToString))
                Else
                    Dim objCol As DataColumn = dt750_061.Calc_CamColumn
                    Dim objValue As Object = Me(objCol)
                    SetField(objValue, Value, dt750_061.Calc_CamColumn.ColumnName)
                    Me(objCol) = objValue
                End If
            End Set
        End Property
        Public Property PercMagg() As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.PercMaggColumn
                Dim objValue As Object = Me(objCol)
                ' The parameterless Decimal getters pass False as GetFieldDec's third argument.
                ' The overload below lets the caller choose that argument.
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.PercMaggColumn.ColumnName, False)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
            Set(ByVal Value As Decimal)
                Dim objCol As DataColumn = dt750_061.PercMaggColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.PercMaggColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        ''' <summary>
        ''' A read-only overload that differs only in passing bolNegative on to GetFieldDec. It
        ''' shares its column and write-back step with the property above.
        ''' </summary>
        Public ReadOnly Property PercMagg(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.PercMaggColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.PercMaggColumn.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
        End Property
        Public Property CodEnteLoc() As String
            Get
                Dim objCol As DataColumn = dt750_061.CodEnteLocColumn
                Dim objValue As Object = Me(objCol)
                Dim strString As String = GetFieldString(objValue, dt750_061.CodEnteLocColumn.ColumnName)
                Me(objCol) = objValue
                Return strString
            End Get
            Set(ByVal Value As String)
                Dim objCol As DataColumn = dt750_061.CodEnteLocColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.CodEnteLocColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property ImpMagg() As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.ImpMaggColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.ImpMaggColumn.ColumnName, False)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
            Set(ByVal Value As Decimal)
                Dim objCol As DataColumn = dt750_061.ImpMaggColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.ImpMaggColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        ''' <summary>
        ''' This follows the PercMagg overload exactly: the caller's flag reaches GetFieldDec, while
        ''' the plain ImpMagg getter always sends False.
        ''' </summary>
        Public ReadOnly Property ImpMagg(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.ImpMaggColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.ImpMaggColumn.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
        End Property
        Public Property ImpEstere() As String
            Get
                Dim objCol As DataColumn = dt750_061.ImpEstereColumn
                Dim objValue As Object = Me(objCol)
                Dim strString As String = GetFieldString(objValue, dt750_061.ImpEstereColumn.ColumnName)
                Me(objCol) = objValue
                Return strString
            End Get
            Set(ByVal Value As String)
                Dim objCol As DataColumn = dt750_061.ImpEstereColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.ImpEstereColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property DirCamDovuto() As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.DirCamDovutoColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.DirCamDovutoColumn.ColumnName, False)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
            Set(ByVal Value As Decimal)
                Dim objCol As DataColumn = dt750_061.DirCamDovutoColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.DirCamDovutoColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        ''' <summary>
        ''' The same read-only overload for DirCamDovuto. It forwards bolNegative to GetFieldDec and
        ''' writes the raw value back.
        ''' </summary>
        Public ReadOnly Property DirCamDovuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.DirCamDovutoColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.DirCamDovutoColumn.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
        End Property
        Public Property DirCamVers() As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.DirCamVersColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.DirCamVersColumn.ColumnName, False)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
            Set(ByVal Value As Decimal)
                Dim objCol As DataColumn = dt750_061.DirCamVersColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.DirCamVersColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        ''' <summary>
        ''' The DirCamVers overload forwards bolNegative. The plain getter above passes False for
        ''' the same column.
        ''' </summary>
        Public ReadOnly Property DirCamVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.DirCamVersColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.DirCamVersColumn.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
        End Property
        Public Property DirCamUniLoc() As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.DirCamUniLocColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.DirCamUniLocColumn.ColumnName, False)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
            Set(ByVal Value As Decimal)
                Dim objCol As DataColumn = dt750_061.DirCamUniLocColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.DirCamUniLocColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        ''' <summary>
        ''' The DirCamUniLoc overload. It has the same forwarding of bolNegative and the same
        ''' write-back as the other Decimal overloads.
        ''' </summary>
        Public ReadOnly Property DirCamUniLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.DirCamUniLocColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.DirCamUniLocColumn.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
        End Property
        Public Property NumUni() As Short
            Get
                Dim objCol As DataColumn = dt750_061.NumUniColumn
                Dim objValue As Object = Me(objCol)
                Dim intInteger As Short = GetFieldShort(objValue, dt750_061.NumUniColumn.ColumnName)
                Me(objCol) = objValue
                Return intInteger
            End Get
            Set(ByVal Value As Short)
                Dim objCol As DataColumn = dt750_061.NumUniColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.NumUniColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property Promemoria() As String
            Get
                Dim objCol As DataColumn = dt750_061.PromemoriaColumn
                Dim objValue As Object = Me(objCol)
                Dim strString As String = GetFieldString(objValue, dt750_061.PromemoriaColumn.ColumnName)
                Me(objCol) = objValue
                Return strString
            End Get
            Set(ByVal Value As String)
                Dim objCol As DataColumn = dt750_061.PromemoriaColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.PromemoriaColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property UnLocAperta() As String
            Get
                Dim objCol As DataColumn = dt750_061.UnLocApertaColumn
                Dim objValue As Object = Me(objCol)
                Dim strString As String = GetFieldString(objValue, dt750_061.UnLocApertaColumn.ColumnName)
                Me(objCol) = objValue
                Return strString
            End Get
            Set(ByVal Value As String)
                Dim objCol As DataColumn = dt750_061.UnLocApertaColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.UnLocApertaColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property O_DirCamVers() As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.O_DirCamVersColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.O_DirCamVersColumn.ColumnName, False)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
            Set(ByVal Value As Decimal)
                Dim objCol As DataColumn = dt750_061.O_DirCamVersColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.O_DirCamVersColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        ''' <summary>
        ''' The O_DirCamVers overload passes bolNegative through. The plain getter uses False.
        ''' </summary>
        Public ReadOnly Property O_DirCamVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.O_DirCamVersColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.O_DirCamVersColumn.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
        End Property
        Public Property I_DirCamVers() As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.I_DirCamVersColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.I_DirCamVersColumn.ColumnName, False)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
            Set(ByVal Value As Decimal)
                Dim objCol As DataColumn = dt750_061.I_DirCamVersColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.I_DirCamVersColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        ''' <summary>
        ''' The I_DirCamVers overload follows the same pattern with the caller's flag.
        ''' </summary>
        Public ReadOnly Property I_DirCamVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.I_DirCamVersColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.I_DirCamVersColumn.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
        End Property
        Public Property Pagato() As String
            Get
                Dim objCol As DataColumn = dt750_061.PagatoColumn
                Dim objValue As Object = Me(objCol)
                Dim strString As String = GetFieldString(objValue, dt750_061.PagatoColumn.ColumnName)
                Me(objCol) = objValue
                Return strString
            End Get
            Set(ByVal Value As String)
                Dim objCol As DataColumn = dt750_061.PagatoColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.PagatoColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property DirCamDovNoMagg() As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.DirCamDovNoMaggColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.DirCamDovNoMaggColumn.ColumnName, False)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
            Set(ByVal Value As Decimal)
                Dim objCol As DataColumn = dt750_061.DirCamDovNoMaggColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.DirCamDovNoMaggColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        ''' <summary>
        ''' The DirCamDovNoMagg overload. It is the last Decimal column, and like the others it
        ''' differs from its plain getter only in the flag passed on.
        ''' </summary>
        Public ReadOnly Property DirCamDovNoMagg(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As DataColumn = dt750_061.DirCamDovNoMaggColumn
                Dim objValue As Object = Me(objCol)
                Dim sngDecimal As Decimal = GetFieldDec(objValue, dt750_061.DirCamDovNoMaggColumn.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return sngDecimal
            End Get
        End Property
        ''' <summary>
        ''' Sys_NumArc is part of the primary key. Changing it on a row already in the table is
        ''' checked against the unique constraint, and a duplicate combination is rejected.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Dim objCol As DataColumn = dt750_061.Sys_NumArcColumn
                Dim objValue As Object = Me(objCol)
                Dim strString As String = GetFieldString(objValue, dt750_061.Sys_NumArcColumn.ColumnName)
                Me(objCol) = objValue
                Return strString
            End Get
            Set(ByVal Value As String)
                Dim objCol As DataColumn = dt750_061.Sys_NumArcColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.Sys_NumArcColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property Sys_Identity() As Integer
            Get
                Dim objCol As DataColumn = dt750_061.Sys_IdentityColumn
                Dim objValue As Object = Me(objCol)
                ' The value is read through GetFieldInt, which matches the Integer column type.
                ' After the row has been added, the column is never null.
                Dim intInteger As Integer = GetFieldInt(objValue, dt750_061.Sys_IdentityColumn.ColumnName)
                Me(objCol) = objValue
                Return intInteger
            End Get
            Set(ByVal Value As Integer)
                ' Writing here replaces the number the column generated. The new value must keep
                ' the five-column key unique, or the constraint rejects it.
                Dim objCol As DataColumn = dt750_061.Sys_IdentityColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.Sys_IdentityColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        Public Property Sys_NumDic() As Integer
            Get
                Dim objCol As DataColumn = dt750_061.Sys_NumDicColumn
                Dim objValue As Object = Me(objCol)
                ' Until a value is set, this reads a column that is still null. The conversion of
                ' that null is left to GetFieldInt.
                Dim intInteger As Integer = GetFieldInt(objValue, dt750_061.Sys_NumDicColumn.ColumnName)
                Me(objCol) = objValue
                Return intInteger
            End Get
            Set(ByVal Value As Integer)
                ' A row must get this value before Add_750_061Row, because the column does not
                ' accept null.
                Dim objCol As DataColumn = dt750_061.Sys_NumDicColumn
                Dim objValue As Object = Me(objCol)
                SetField(objValue, Value, dt750_061.Sys_NumDicColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
#End Region

    End Class
End Class
#End Region
