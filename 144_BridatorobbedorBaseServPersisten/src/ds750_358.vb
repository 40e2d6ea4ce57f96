Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.IO
Imports Bridator.Framework.Base.Serv_DefBase


<Serializable(), _
DebuggerStepThrough()> _
Partial Public Class ds750_358
    Inherits DataSetBase


#Region " Constructor "

    Public Sub New()

        InitClass()

    End Sub

#End Region


#Region " Deserialization constructor "

    ''' <summary>
    ''' Rebuilds the set from a serialized stream. The "XmlSchema" entry must exist, because
    ''' GetValue throws when the key is missing. Only bridator value may be Nothing.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)

        'Verify schema match
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)

        If Not strSchema Is Nothing Then

            'Standard
            Dim ds As New DataSet
            ds.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))
            ' Only a table named "750_358" gets the typed wrapper. Any other table in the schema
            ' arrives untyped through the Merge below.
            If Not ds.Tables("750_358") Is Nothing Then Me.Tables.Add(New _750_358DataTable(ds.Tables("750_358")))

            ' Copies the name and the constraint flag from the stream before merging, so the merge
            ' runs under the stream's constraint setting.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints

            ' The wrapper constructor does not call InitClass, so the typed table's columns come
            ' from this Merge. MissingSchemaAction.Add lets it create them.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Runs after the Merge so the column fields bind to the merged columns.
            Me.InitVars()

        Else
            'Derivata
            Me.InitClass()
        End If

        ' Row data is loaded only after the schema is in place on both branches. Moving this
        ' earlier would leave the rows without a matching table.
        Me.GetSerializationData(info, context)

    End Sub

    ''' <summary>
    ''' Points the cached field at the current "750_358" table. The field is Nothing if the table is
    ''' absent. The cast throws if a table with that name is not a _750_358DataTable.
    ''' </summary>
    Friend Sub InitVars()


        Me.dt750_358 = CType(Me.Tables("750_358"), _750_358DataTable)
        If Not Me.dt750_358 Is Nothing Then Me.dt750_358.InitVars()

    End Sub

#End Region


#Region " Private "

    ''' <summary>
    ''' Builds an empty set with constraints on. Used by the default constructor and when the stream
    ''' carries no schema.
    ''' </summary>
    Private Sub InitClass()

        Me.DataSetName = "ds750_358"
        Me.EnforceConstraints = True

        Me.dt750_358 = New _750_358DataTable

        Me.Tables.Add(Me.dt750_358)

    End Sub

#End Region


    ''' <summary>
    ''' The table is created in InitClass and exposed through _750_358, so the Tables collection is
    ''' kept out of designer serialization.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean

        Return False

    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' Matches the exact runtime type only, so a subclass of objtype is not found. Returns the
    ''' first match, or Nothing when none matches. The cast throws if objtype does not derive from
    ''' DataTableBase.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase

        For Each tmp As DataTable In Me.Tables

            If Object.Equals(tmp.GetType, objtype) Then

                Return CType(tmp, DataTableBase)

            End If

        Next

        Return Nothing

    End Function



#Region " Tables "
    '----------------------------------------------
    Public ReadOnly Property _750_358() As _750_358DataTable
        Get
            ' Can be Nothing after deserialization when the stream's schema had no "750_358"
            ' table.
            Return Me.dt750_358
        End Get
    End Property
    '----------------------------------------------
#End Region


    Private dt750_358 As _750_358DataTable


    Public Overrides Function Clone() As DataSet

        ' The base clone creates an instance of this same type, so the cast holds. That new
        ' instance gets bridator tables rebuilt.
        Dim cln As ds750_358 = CType(MyBase.Clone(), ds750_358)
        ' Rebinds the cached table field on the copy. Without this it could still refer to a table
        ' that is no longer in the cloned set.
        cln.InitVars()
        Return cln

    End Function


#Region " Metodi "

    <DebuggerStepThrough()> _
    Partial Public Class _750_358DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' Creates the table with bridator columns under the fixed name "750_358". This name must match
        ''' the one used by the data set's InitVars and the deserialization check. The database name
        ''' and the year go together, so change them as a pair.
        ''' </summary>
        Friend Sub New()

            MyBase.New("750_358")

            Me.InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub

        ''' <summary>
        ''' Takes only the name from the given table and adds no columns of bridator own. During
        ''' deserialization the columns are added afterwards by the Merge. Bridator settings must stay in
        ''' step with the default constructor.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)

            MyBase.New(table.TableName)

            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub

    End Class


#End Region


End Class
