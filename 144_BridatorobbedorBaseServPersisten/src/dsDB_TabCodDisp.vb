' Defines a strongly typed DataSet holding one table of code records, whose columns are mostly
' length-limited strings plus a decimal, a short and an auto-increment integer. The dataset either
' builds its structure from scratch or, when deserialized, rebuilds it from an XML schema carried
' in the serialization data. The table and the dataset cache references to their columns and table
' in private fields, so after any step that replaces the structure (schema merge, Clone) InitVars
' must run to rebind them. Rows are created through the table's row builder and read or write each
' field through helper methods of DataRowBase, passing the current value and the column name.
Imports Bridator.Framework.Base.Serv_DefBase

#Region " TableAdapters "
#End Region

#Region "DataSet"
''' <summary>
''' Typed dataset with exactly one table, reached through the _DB_TabCodDisp property; serializable
''' so the deserialization constructor below can rebuild it.
''' </summary>
<Global.System.Serializable(), _
  Global.System.Diagnostics.DebuggerStepThrough()> _
Public Class dsDB_TabCodDisp
  Inherits DataSetBase

#Region " Costruttori "
#Region " New() "
  ''' <summary>
  ''' A fresh instance gets its structure from InitClass, so the table and its unique key exist as
  ''' soon as the constructor returns.
  ''' </summary>
  Public Sub New()
    '
    '  Creatore
    '
    MyBase.New()
    '
    InitClass()
  End Sub
#End Region
#Region " New(SerializationInfo info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext) "
  ''' <summary>
  ''' Deserialization path: when an "XmlSchema" entry is present, the structure comes from that
  ''' schema instead of InitClass; in both branches the stored content is then read back by
  ''' GetSerializationData.
  ''' </summary>
  Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, _
                    ByVal context As Runtime.Serialization.StreamingContext)
    '
    '  Lettura serializzazione oggetto
    '
    Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
    '
    If Not (strSchema Is Nothing) Then
      ' A scratch DataSet receives only the schema, so it has tables and columns but no rows; it
      ' is used just as a source of structure.
      Dim objDs As DataSet = New DataSet()
      '
      objDs.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
      ' If the schema carries no table with this name, none is added here and the cached table
      ' field stays Nothing after InitVars.
      If Not (objDs.Tables("DB_TabCodDisp") Is Nothing) Then
        ' The typed table built from an existing table takes only its name and gets no columns of
        ' its own; its columns arrive with the Merge below.
        Tables.Add(New _DB_TabCodDispDataTable(objDs.Tables("DB_TabCodDisp")))
      End If
      ' Name and constraint mode are copied from the schema rather than reset to the defaults that
      ' InitClass would set.
      DataSetName = objDs.DataSetName
      EnforceConstraints = objDs.EnforceConstraints
      ' With preserveChanges False and MissingSchemaAction.Add, columns and constraints that the
      ' typed table lacks are added to it from the scratch schema.
      Merge(objDs, False, MissingSchemaAction.Add)
      ' Runs after Merge because only then do the columns exist that InitVars looks up by name.
      InitVars()
    Else
      ' Without a schema entry the default structure is built, as in the parameterless
      ' constructor.
      InitClass()
    End If
    GetSerializationData(info, context)
  End Sub
#End Region
#End Region

#Region " InitVars "
  ''' <summary>
  ''' Rebinds the cached table reference by name and then lets the table rebind its columns; the
  ''' null check keeps this from failing when the table is absent.
  ''' </summary>
  Friend Sub InitVars()
    '
    '  Recupera riferimenti alle varie tabelle secondarie
    '
    dtDB_TabCodDisp = CType(Tables("DB_TabCodDisp"), _DB_TabCodDispDataTable)
    If Not (dtDB_TabCodDisp Is Nothing) Then
      dtDB_TabCodDisp.InitVars()
    End If
  End Sub
#End Region
#Region " InitClass "
  ''' <summary>
  ''' Sets the dataset name, turns on constraint checking so the KeyPrg key is enforced as rows are
  ''' added, and creates and registers the single table.
  ''' </summary>
  Private Sub InitClass()
    '
    '  Creazione struttura dataset
    '
    DataSetName = "dsDB_TabCodDisp"
    EnforceConstraints = True
    '
    '  DB_TabCodDisp
    '
    dtDB_TabCodDisp = New _DB_TabCodDispDataTable()
    Tables.Add(dtDB_TabCodDisp)
  End Sub
#End Region
#Region " Informazioni di universo oggetto "
#Region " ShouldSerializeTables "
  ''' <summary>
  ''' Returning False keeps the Tables property out of designer-style serialization; the
  ''' constructors recreate the tables themselves.
  ''' </summary>
  Protected Overrides Function ShouldSerializeTables() As Boolean
    '
    '  Proprieta' interna
    '  False = non serv. Proprieta' "Tables"
    '  True  = serv. Proprieta' "Tables" (se differente da default)
    '
    Return False
  End Function
#End Region
#Region " ShouldSerializeRelations "
  ''' <summary>
  ''' Relations are likewise excluded; this dataset defines no relations.
  ''' </summary>
  Protected Overrides Function ShouldSerializeRelations() As Boolean
    '
    '  Proprieta' interna
    '  False = non serv. Proprieta' "Relations"
    '  True  = serv. Proprieta' "Relations" (se differente da default)
    '
    Return False
  End Function
#End Region
#Region " GetTabellaByType "
  ''' <summary>
  ''' Scans Tables for one whose runtime type equals objtype exactly and returns it cast to
  ''' DataTableBase; it returns Nothing when none matches, for example for the base DataTable type.
  ''' </summary>
  Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
    '
    '  Restituisce riferimento a tabella da tipologia
    '
    Dim objTable As DataTable
    '
    For Each objTable In Tables
      ' Type equality here is exact, so a table of a type derived from objtype does not match.
      If Object.Equals(objTable.GetType, objtype) Then
        Return CType(objTable, DataTableBase)
      End If
    Next
    '
    Return Nothing
  End Function
#End Region
#End Region

#Region " Definizioni tabelle "
#Region " _DB_TabCodDisp "
  ''' <summary>
  ''' Set by InitClass or InitVars; stays Nothing when a deserialized schema has no table with this
  ''' name.
  ''' </summary>
  Private dtDB_TabCodDisp As _DB_TabCodDispDataTable
  '
  Public ReadOnly Property _DB_TabCodDisp() As _DB_TabCodDispDataTable
    Get
      Return dtDB_TabCodDisp
    End Get
  End Property
#End Region
#End Region

#Region " Clone dataset "
  ''' <summary>
  ''' The copy's cached table field must be re-read from its own Tables, otherwise it could refer to
  ''' a table the copy does not contain; InitVars does this on the result of the base Clone.
  ''' </summary>
  Public Overrides Function Clone() As DataSet
    '
    '  Clone dataset : necessario per reinizializzazione riferimenti
    '
    Dim objDs As dsDB_TabCodDisp
    '
    objDs = CType(MyBase.Clone, dsDB_TabCodDisp)
    objDs.InitVars()
    '
    Return objDs
  End Function
#End Region

#Region "DataTable"
  ''' <summary>
  ''' Typed table for the code records; it adds indexed and enumerable access over its rows and
  ''' typed helpers to create, add, remove and find rows by KeyPrg.
  ''' </summary>
  <Global.System.Diagnostics.DebuggerStepThrough()> _
  Public Class _DB_TabCodDispDataTable
    Inherits DataTableBase
    Implements IEnumerable

#Region " Costruttori "
#Region " New() "
    ''' <summary>
    ''' Builds the columns and the KeyPrg key through InitClass, then sets the base-class metadata
    ''' properties.
    ''' </summary>
    Friend Sub New()
      '
      '  Creatore
      '  
      MyBase.New("DB_TabCodDisp")
      '
      InitClass()
      '
      '
      NomeDatabase = "BNSTUDIO-2024"
      ' The two constructors assign the same metadata values, so a change here has to be made in
      ' both.
      YearForDbUnico = "2024"
      Schema = ""
      OrdineAggiornamento = 0
      ProgramNs = "obbedor"
      '
    End Sub
#End Region
#Region " New (table As DataTable) "
    ''' <summary>
    ''' Only the source table's name is used; no columns are created, so the caller must supply them
    ''' (the dataset's deserialization constructor does so through Merge) and then call InitVars.
    ''' </summary>
    Friend Sub New(ByVal table As DataTable)
      '
      '  Istanziazione tabella correlata
      '
      MyBase.New(table.TableName)
      '
      '
      NomeDatabase = "BNSTUDIO-2024"
      YearForDbUnico = "2024"
      Schema = ""
      OrdineAggiornamento = 0
      ProgramNs = "obbedor"
      '
    End Sub
#End Region
#End Region

#Region " InitVars "
    ''' <summary>
    ''' Columns are looked up by name. A column missing from the schema leaves bridator field Nothing,
    ''' and any row property using that column then fails.
    ''' </summary>
    Friend Sub InitVars()
      '
      '  Recupera riferimenti alle colonne tabella
      '
      dcFLAG = MyBase.Columns("FLAG")
      ' Each lookup returns Nothing for a column name the current schema lacks, which leaves the
      ' matching accessor property Nothing as well.
      dcDatVar = MyBase.Columns("DatVar")
      dcOraVar = MyBase.Columns("OraVar")
      dcKeyPrg = MyBase.Columns("KeyPrg")
      dcDescrizione = MyBase.Columns("Descrizione")
      dcCodRegione = MyBase.Columns("CodRegione")
      dcCodifica = MyBase.Columns("Codifica")
      dcImpCon = MyBase.Columns("ImpCon")
      dcAiutoStatoAut = MyBase.Columns("AiutoStatoAut")
      dcRegime = MyBase.Columns("Regime")
      dcAliquota = MyBase.Columns("Aliquota")
      dcTipologia = MyBase.Columns("Tipologia")
      dcManuale = MyBase.Columns("Manuale")
      dcDataVar = MyBase.Columns("DataVar")
      dcSys_Identity = MyBase.Columns("Sys_Identity")
    End Sub
#End Region
#Region " InitClass "
    ''' <summary>
    ''' Creates every column with its type and length limit, in the order that fixes their ordinals,
    ''' then declares KeyPrg as the unique primary key.
    ''' </summary>
    Private Sub InitClass()
      '
      '  Creazione struttura
      '
      '
      '  FLAG
      '
      dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
      ' MaxLength is checked when the value is assigned, so a longer string is rejected. For
      ' example, a 7-character DatVar fails against bridator limit of 6.
      dcFLAG.MaxLength = 1
      ' Columns are added in declaration order, so FLAG has ordinal 0 and Sys_Identity, added
      ' last, has ordinal 14.
      MyBase.Columns.Add(dcFLAG)
      '
      '  DatVar
      '
      dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      ' DatVar holds up to 6 characters while DataVar, added further down, allows 8; the two are
      ' separate columns with separate limits.
      dcDatVar.MaxLength = 6
      MyBase.Columns.Add(dcDatVar)
      '
      '  OraVar
      '
      dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcOraVar.MaxLength = 4
      MyBase.Columns.Add(dcOraVar)
      '
      '  KeyPrg
      '
      dcKeyPrg = New DataColumn("KeyPrg", GetType(System.String), Nothing, System.Data.MappingType.Element)
      ' At most 3 characters, and also the only key column used by FindByKey.
      dcKeyPrg.MaxLength = 3
      MyBase.Columns.Add(dcKeyPrg)
      '
      '  Descrizione
      '
      dcDescrizione = New DataColumn("Descrizione", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcDescrizione.MaxLength = 40
      MyBase.Columns.Add(dcDescrizione)
      '
      '  CodRegione
      '
      dcCodRegione = New DataColumn("CodRegione", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcCodRegione.MaxLength = 2
      MyBase.Columns.Add(dcCodRegione)
      '
      '  Codifica
      '
      dcCodifica = New DataColumn("Codifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcCodifica.MaxLength = 6
      MyBase.Columns.Add(dcCodifica)
      '
      '  ImpCon
      '
      dcImpCon = New DataColumn("ImpCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcImpCon.MaxLength = 1
      MyBase.Columns.Add(dcImpCon)
      '
      '  AiutoStatoAut
      '
      dcAiutoStatoAut = New DataColumn("AiutoStatoAut", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcAiutoStatoAut.MaxLength = 1
      MyBase.Columns.Add(dcAiutoStatoAut)
      '
      '  Regime
      '
      dcRegime = New DataColumn("Regime", GetType(System.String), Nothing, System.Data.MappingType.Element)
      ' Regime has the widest limit in the table, 60 characters, ahead of Descrizione with 40.
      dcRegime.MaxLength = 60
      MyBase.Columns.Add(dcRegime)
      '
      '  Aliquota
      '
      dcAliquota = New DataColumn("Aliquota", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      ' Decimal column with no MaxLength; a length limit applies only to string columns.
      MyBase.Columns.Add(dcAliquota)
      '
      '  Tipologia
      '
      dcTipologia = New DataColumn("Tipologia", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      ' Int16 column, so values outside -32768 to 32767 cannot be stored.
      MyBase.Columns.Add(dcTipologia)
      '
      '  Manuale
      '
      dcManuale = New DataColumn("Manuale", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcManuale.MaxLength = 1
      MyBase.Columns.Add(dcManuale)
      '
      '  DataVar
      '
      dcDataVar = New DataColumn("DataVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcDataVar.MaxLength = 8
      MyBase.Columns.Add(dcDataVar)
      '
      '  Sys_Identity
      '
      dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      ' The column must never be null, but AutoIncrement fills it for each new row, so callers
      ' need not set it.
      dcSys_Identity.AllowDBNull = False
      dcSys_Identity.AutoIncrement = True
      ' With seed 1 and step 1, the first three rows created in a table instance get 1, 2 and 3;
      ' the counter belongs to that instance.
      dcSys_Identity.AutoIncrementSeed = 1
      dcSys_Identity.AutoIncrementStep = 1
      MyBase.Columns.Add(dcSys_Identity)
      '
      '  Vincolo di integrita' tabella
      '
      Dim constraints(0) As DataColumn
      '
      constraints(0) = dcKeyPrg
      ' Passing True makes this constraint the table's primary key, which makes KeyPrg
      ' non-nullable and is what Rows.Find in FindByKey relies on; while EnforceConstraints is
      ' True, adding a second row with an existing KeyPrg throws a ConstraintException.
      MyBase.Constraints.Add(New UniqueConstraint("UqcDB_TabCodDisp", _
                                                  constraints, True))
      '
    End Sub
#End Region

#Region " Definizioni colonne "
    ''' <summary>
    ''' Column references are set by InitClass on construction and replaced by InitVars after a
    ''' merge or clone; the row properties reach the data only through them.
    ''' </summary>
    Private dcFLAG, dcDatVar, dcOraVar, dcKeyPrg, dcDescrizione, _
            dcCodRegione, dcCodifica, dcImpCon, dcAiutoStatoAut, _
            dcRegime, dcAliquota, dcTipologia, dcManuale, _
            dcDataVar As DataColumn
    Private dcSys_Identity As DataColumn
    '
#Region " FLAG "
    ''' <summary>
    ''' The accessor properties only return the cached references; each row property reads its
    ''' column and column name through them.
    ''' </summary>
    Public ReadOnly Property FLAGColumn() As DataColumn
      Get
        Return dcFLAG
      End Get
    End Property
#End Region
#Region " DatVar "
    Public ReadOnly Property DatVarColumn() As DataColumn
      Get
        Return dcDatVar
      End Get
    End Property
#End Region
#Region " OraVar "
    Public ReadOnly Property OraVarColumn() As DataColumn
      Get
        Return dcOraVar
      End Get
    End Property
#End Region
#Region " KeyPrg "
    Public ReadOnly Property KeyPrgColumn() As DataColumn
      Get
        Return dcKeyPrg
      End Get
    End Property
#End Region
#Region " Descrizione "
    Public ReadOnly Property DescrizioneColumn() As DataColumn
      Get
        Return dcDescrizione
      End Get
    End Property
#End Region
#Region " CodRegione "
    Public ReadOnly Property CodRegioneColumn() As DataColumn
      Get
        Return dcCodRegione
      End Get
    End Property
#End Region
#Region " Codifica "
    Public ReadOnly Property CodificaColumn() As DataColumn
      Get
        Return dcCodifica
      End Get
    End Property
#End Region
#Region " ImpCon "
    Public ReadOnly Property ImpConColumn() As DataColumn
      Get
        Return dcImpCon
      End Get
    End Property
#End Region
#Region " AiutoStatoAut "
    Public ReadOnly Property AiutoStatoAutColumn() As DataColumn
      Get
        Return dcAiutoStatoAut
      End Get
    End Property
#End Region
#Region " Regime "
    Public ReadOnly Property RegimeColumn() As DataColumn
      Get
        Return dcRegime
      End Get
    End Property
#End Region
#Region " Aliquota "
    Public ReadOnly Property AliquotaColumn() As DataColumn
      Get
        Return dcAliquota
      End Get
    End Property
#End Region
#Region " Tipologia "
    Public ReadOnly Property TipologiaColumn() As DataColumn
      Get
        Return dcTipologia
      End Get
    End Property
#End Region
#Region " Manuale "
    Public ReadOnly Property ManualeColumn() As DataColumn
      Get
        Return dcManuale
      End Get
    End Property
#End Region
#Region " DataVar "
    Public ReadOnly Property DataVarColumn() As DataColumn
      Get
        Return dcDataVar
      End Get
    End Property
#End Region
#Region " Sys_Identity "
    Public ReadOnly Property Sys_IdentityColumn() As DataColumn
      Get
        Return dcSys_Identity
      End Get
    End Property
#End Region
#End Region

#Region " Collezione "
    ''' <summary>
    ''' Counts every row in the collection, including rows marked Deleted that have not yet been
    ''' accepted.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
      Get
        Return Me.Rows.Count
      End Get
    End Property
    '
    Public Default ReadOnly Property Item(ByVal index As Integer) As _DB_TabCodDispRow
      Get
        ' Access is by position, not by key; an index outside 0 to Count - 1 throws.
        Return CType(Me.Rows(index), _DB_TabCodDispRow)
      End Get
    End Property
#End Region

#Region " Clone tabella "
    ''' <summary>
    ''' The base Clone copies the structure but not the rows; InitVars then points the copy's cached
    ''' column fields at its own columns.
    ''' </summary>
    Public Overrides Function Clone() As DataTable
      '
      '  Clone : necessario per reinizializzazione riferimenti
      '
      Dim objDt As _DB_TabCodDispDataTable
      '
      objDt = CType(MyBase.Clone, _DB_TabCodDispDataTable)
      objDt.InitVars()
      '
      Return objDt
    End Function
#End Region

#Region " New_row "
    ''' <summary>
    ''' The new row is detached: it gets its auto-increment value but is not in Rows until
    ''' Add_DB_TabCodDispRow is called.
    ''' </summary>
    Public Function New_DB_TabCodDispRow() As _DB_TabCodDispRow
      '
      '  Restituisce riferimento a nuova riga
      '
      Return CType(Me.NewRow, _DB_TabCodDispRow)
    End Function
#End Region
#Region " Remove_row "
    ''' <summary>
    ''' Rows.Remove takes the row out entirely instead of marking it Deleted, so no pending delete
    ''' remains for a later update.
    ''' </summary>
    Public Sub Remove_DB_TabCodDispRow(ByVal row As _DB_TabCodDispRow)
      '
      '  Cancella una riga
      '
      Rows.Remove(row)
    End Sub
#End Region
#Region " Add_row "
    ''' <summary>
    ''' Adding checks the KeyPrg key, so a duplicate or missing KeyPrg fails here rather than later.
    ''' </summary>
    Public Sub Add_DB_TabCodDispRow(ByVal row As _DB_TabCodDispRow)
      '
      '  Aggiunge una riga
      '
      Rows.Add(row)
    End Sub
#End Region
#Region " GetEnumerator "
    ''' <summary>
    ''' Yields the rows as Object; each one is a _DB_TabCodDispRow because of NewRowFromBuilder.
    ''' </summary>
    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
      '
      '  Restituisce enumeratore delle righe
      '
      Return Rows.GetEnumerator()
    End Function
#End Region
#Region " NewRowFromBuilder "
    ''' <summary>
    ''' Every row this table creates is a _DB_TabCodDispRow, so the casts in Item, FindByKey and
    ''' New_DB_TabCodDispRow hold for bridator rows.
    ''' </summary>
    Protected Overrides Function NewRowFromBuilder( _
                                                  ByVal builder As DataRowBuilder) As DataRow
      '
      '  Crea una nuova DataRow con lo schema corrente
      '
      Return New _DB_TabCodDispRow(builder)
    End Function
#End Region
#Region " GetRowType "
    ''' <summary>
    ''' Reports the typed row class so the base table creates and handles rows of that type.
    ''' </summary>
    Protected Overrides Function GetRowType() As System.Type
      '
      '  Restituisce tipo della classe che rappresenta la riga
      '
      Return GetType(_DB_TabCodDispRow)
    End Function
#End Region
#Region " Find "
    ''' <summary>
    ''' Looks up the primary key set in InitClass; for a KeyPrg no row holds, Find returns Nothing
    ''' and so does this method.
    ''' </summary>
    Public Function FindByKey(ByVal KeyPrg As String) As _DB_TabCodDispRow
      '
      '  Restituisce riga con chiave primaria
      '
      Return CType(Rows.Find(New Object() {KeyPrg}), _DB_TabCodDispRow)
    End Function
#End Region
  End Class
#End Region

#Region "DataRow"
  ''' <summary>
  ''' Typed row exposing one property per column; each getter and setter delegates to a DataRowBase
  ''' helper with the current value and the column name.
  ''' </summary>
  <Global.System.Diagnostics.DebuggerStepThrough()> _
  Public Class _DB_TabCodDispRow
    Inherits DataRowBase

#Region " Costruttori "
#Region " New (builder As DataRowBuilder) "
    ''' <summary>
    ''' The owning table is cached once, because a row belongs to the same table for bridator whole
    ''' life.
    ''' </summary>
    Friend Sub New(ByVal rb As DataRowBuilder)
      '
      '  Creatore
      '
      MyBase.New(rb)
      '
      dtDB_TabCodDisp = CType(Me.Table, _DB_TabCodDispDataTable)
    End Sub
#End Region
#End Region

#Region " Definizioni proprieta' "
#Region " Generale "
    ''' <summary>
    ''' Filled once in the constructor and used by every property to reach its column.
    ''' </summary>
    Private dtDB_TabCodDisp As _DB_TabCodDispDataTable
#End Region
#Region " FLAG "
    ''' <summary>
    ''' The row indexer reads the current version of the value, which throws on a row already marked
    ''' Deleted.
    ''' </summary>
    Public Property FLAG() As String
      Get
        With dtDB_TabCodDisp.FLAGColumn
          Return MyBase.GetFieldString(Me(dtDB_TabCodDisp.FLAGColumn), _
                                       dtDB_TabCodDisp.FLAGColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As String)
        ' The new value and column name go to SetField, which writes them through the base class;
        ' the column's length limit still applies.
        With dtDB_TabCodDisp.FLAGColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.FLAGColumn), _
                          Value, _
                          dtDB_TabCodDisp.FLAGColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#Region " DatVar "
    Public Property DatVar() As String
      Get
        With dtDB_TabCodDisp.DatVarColumn
          Return MyBase.GetFieldString(Me(dtDB_TabCodDisp.DatVarColumn), _
                                       dtDB_TabCodDisp.DatVarColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As String)
        With dtDB_TabCodDisp.DatVarColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.DatVarColumn), _
                          Value, _
                          dtDB_TabCodDisp.DatVarColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#Region " OraVar "
    Public Property OraVar() As String
      Get
        With dtDB_TabCodDisp.OraVarColumn
          Return MyBase.GetFieldString(Me(dtDB_TabCodDisp.OraVarColumn), _
                                       dtDB_TabCodDisp.OraVarColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As String)
        With dtDB_TabCodDisp.OraVarColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.OraVarColumn), _
                          Value, _
                          dtDB_TabCodDisp.OraVarColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#Region " KeyPrg "
    ''' <summary>
    ''' Holds the primary key value; changing it on a row already in the table is checked against
    ''' the other rows' keys.
    ''' </summary>
    Public Property KeyPrg() As String
      Get
        With dtDB_TabCodDisp.KeyPrgColumn
          Return MyBase.GetFieldString(Me(dtDB_TabCodDisp.KeyPrgColumn), _
                                       dtDB_TabCodDisp.KeyPrgColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As String)
        With dtDB_TabCodDisp.KeyPrgColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.KeyPrgColumn), _
                          Value, _
                          dtDB_TabCodDisp.KeyPrgColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#Region " Descrizione "
    Public Property Descrizione() As String
      Get
        With dtDB_TabCodDisp.DescrizioneColumn
          Return MyBase.GetFieldString(Me(dtDB_TabCodDisp.DescrizioneColumn), _
                                       dtDB_TabCodDisp.DescrizioneColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As String)
        With dtDB_TabCodDisp.DescrizioneColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.DescrizioneColumn), _
                          Value, _
                          dtDB_TabCodDisp.DescrizioneColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#Region " CodRegione "
    Public Property CodRegione() As String
      Get
        With dtDB_TabCodDisp.CodRegioneColumn
          Return MyBase.GetFieldString(Me(dtDB_TabCodDisp.CodRegioneColumn), _
                                       dtDB_TabCodDisp.CodRegioneColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As String)
        With dtDB_TabCodDisp.CodRegioneColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.CodRegioneColumn), _
                          Value, _
                          dtDB_TabCodDisp.CodRegioneColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#Region " Codifica "
    Public Property Codifica() As String
      Get
        With dtDB_TabCodDisp.CodificaColumn
          Return MyBase.GetFieldString(Me(dtDB_TabCodDisp.CodificaColumn), _
                                       dtDB_TabCodDisp.CodificaColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As String)
        With dtDB_TabCodDisp.CodificaColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.CodificaColumn), _
                          Value, _
                          dtDB_TabCodDisp.CodificaColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#Region " ImpCon "
    Public Property ImpCon() As String
      Get
        With dtDB_TabCodDisp.ImpConColumn
          Return MyBase.GetFieldString(Me(dtDB_TabCodDisp.ImpConColumn), _
                                       dtDB_TabCodDisp.ImpConColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As String)
        With dtDB_TabCodDisp.ImpConColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.ImpConColumn), _
                          Value, _
                          dtDB_TabCodDisp.ImpConColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#Region " AiutoStatoAut "
    Public Property AiutoStatoAut() As String
      Get
        With dtDB_TabCodDisp.AiutoStatoAutColumn
          Return MyBase.GetFieldString(Me(dtDB_TabCodDisp.AiutoStatoAutColumn), _
                                       dtDB_TabCodDisp.AiutoStatoAutColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As String)
        With dtDB_TabCodDisp.AiutoStatoAutColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.AiutoStatoAutColumn), _
                          Value, _
                          dtDB_TabCodDisp.AiutoStatoAutColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#Region " Regime "
    Public Property Regime() As String
      Get
        With dtDB_TabCodDisp.RegimeColumn
          Return MyBase.GetFieldString(Me(dtDB_TabCodDisp.RegimeColumn), _
                                       dtDB_TabCodDisp.RegimeColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As String)
        With dtDB_TabCodDisp.RegimeColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.RegimeColumn), _
                          Value, _
                          dtDB_TabCodDisp.RegimeColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#Region " Aliquota "
    ''' <summary>
    ''' The parameterless getter passes False for the negative flag, so it reads the same as
    ''' Aliquota(False).
    ''' </summary>
    Public Property Aliquota() As Decimal
      Get
        With dtDB_TabCodDisp.AliquotaColumn
          Return MyBase.GetFieldDec(Me(dtDB_TabCodDisp.AliquotaColumn), _
                                    dtDB_TabCodDisp.AliquotaColumn.ColumnName, _
                                     False)
        End With
      End Get
      Set(ByVal Value As Decimal)
        With dtDB_TabCodDisp.AliquotaColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.AliquotaColumn), _
                          Value, _
                          dtDB_TabCodDisp.AliquotaColumn.ColumnName)
        End With
      End Set
    End Property
    '
    Public ReadOnly Property Aliquota(ByVal bolNegative As Boolean) As Decimal
      Get
        ' Indexed overload that passes the caller's flag through to GetFieldDec; it is read-only,
        ' and writes go through the parameterless property.
        With dtDB_TabCodDisp.AliquotaColumn
          Return MyBase.GetFieldDec(Me(dtDB_TabCodDisp.AliquotaColumn), _
                                    dtDB_TabCodDisp.AliquotaColumn.ColumnName, _
                                    bolNegative)
        End With
      End Get
    End Property
#End Region
#Region " Tipologia "
    Public Property Tipologia() As Int16
      Get
        With dtDB_TabCodDisp.TipologiaColumn
          ' The value goes to GetFieldShort, matching the Int16 type of the column.
          Return MyBase.GetFieldShort(Me(dtDB_TabCodDisp.TipologiaColumn), _
                                      dtDB_TabCodDisp.TipologiaColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As Int16)
        With dtDB_TabCodDisp.TipologiaColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.TipologiaColumn), _
                          Value, _
                          dtDB_TabCodDisp.TipologiaColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#Region " Manuale "
    Public Property Manuale() As String
      Get
        With dtDB_TabCodDisp.ManualeColumn
          Return MyBase.GetFieldString(Me(dtDB_TabCodDisp.ManualeColumn), _
                                       dtDB_TabCodDisp.ManualeColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As String)
        With dtDB_TabCodDisp.ManualeColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.ManualeColumn), _
                          Value, _
                          dtDB_TabCodDisp.ManualeColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#Region " DataVar "
    Public Property DataVar() As String
      Get
        With dtDB_TabCodDisp.DataVarColumn
          Return MyBase.GetFieldString(Me(dtDB_TabCodDisp.DataVarColumn), _
                                       dtDB_TabCodDisp.DataVarColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As String)
        With dtDB_TabCodDisp.DataVarColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.DataVarColumn), _
                          Value, _
                          dtDB_TabCodDisp.DataVarColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#Region " Sys_Identity "
    ''' <summary>
    ''' The auto-increment value is filled in when the row is created; this setter overwrites it,
    ''' and since the column has no unique constraint a repeated value is not rejected.
    ''' </summary>
    Public Property Sys_Identity() As Int32
      Get
        With dtDB_TabCodDisp.Sys_IdentityColumn
          ' GetFieldInt reads the column to match its Int32 type.
          Return MyBase.GetFieldInt(Me(dtDB_TabCodDisp.Sys_IdentityColumn), _
                                    dtDB_TabCodDisp.Sys_IdentityColumn.ColumnName)
        End With
      End Get
      Set(ByVal Value As Int32)
        With dtDB_TabCodDisp.Sys_IdentityColumn
          MyBase.SetField(Me(dtDB_TabCodDisp.Sys_IdentityColumn), _
                          Value, _
                          dtDB_TabCodDisp.Sys_IdentityColumn.ColumnName)
        End With
      End Set
    End Property
#End Region
#End Region

  End Class
#End Region

End Class
#End Region
