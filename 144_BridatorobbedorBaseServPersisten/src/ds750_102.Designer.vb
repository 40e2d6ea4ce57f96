Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_102
    Inherits DataSetBase
    Private dt750_102 As _750_102DataTable


    Public Sub New()

        MyBase.New()

        Me.InitClass()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()

        'modifiche per leggere il nuovo schema
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If strSchema Is Nothing = False Then
            'carica lo schema
            Dim ds As New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            'lo inserisce nella tabella se esiste
            If Not (ds.Tables("750_102") Is Nothing) Then
                Me.Tables.Add(New _750_102DataTable(ds.Tables("750_102")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Data.MissingSchemaAction.Add)

            'InitVars must be called after fill of DataTables
            Me.InitVars()
        Else
            Me.InitClass()
        End If


        Me.GetSerializationData(info, context)

    End Sub

    Friend Sub InitVars()


        'creazione oggetti x accedere alle singole tabelle
        Me.dt750_102 = CType(Me.Tables("750_102"), _750_102DataTable)

        If Not Me.dt750_102 Is Nothing Then Me.dt750_102.InitVars()

    End Sub

    Private Sub InitClass()

        Me.DataSetName = "ds750_102"
        Me.EnforceConstraints = True

        'creazione oggetti dataset x i dati 
        Me.dt750_102 = New _750_102DataTable()
        Me.Tables.Add(dt750_102)

    End Sub

#If PocketPC Then
#Else
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function
#End If

    'routine aggiunta per i dataset tipizzati
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        For Each Table As DataTable In Me.Tables
            If Equals(Table.GetType(), objtype) Then
                Return Table
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_102() As _750_102DataTable
        Get
            Return Me.dt750_102
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        Dim s750_102 As ds750_102 = CType(MyBase.Clone(), ds750_102)
        s750_102.InitVars()
        Return s750_102

    End Function


    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_102DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        '
        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadreDic As System.Data.DataColumn
        Private dcChiavePadreCustom As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcKeyCodFis As System.Data.DataColumn
        Private dcCodFis As System.Data.DataColumn
        Private dcUtili As System.Data.DataColumn
        Private dcImposta As System.Data.DataColumn
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn


        Friend Sub New()
            MyBase.New("750_102")

            Me.InitClass()

            'reperimento informazioni specifiche (database, schema, ordine )
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)


            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub InitVars()

            Me.dcFLAG = Me.Columns("FLAG")
            Me.dcDatVar = Me.Columns("DatVar")
            Me.dcOraVar = Me.Columns("OraVar")
            Me.dcFlagEdit = Me.Columns("FlagEdit")
            Me.dcChiavePadreDic = Me.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = Me.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = Me.Columns("ChiaveCustom")
            Me.dcKeyCodFis = Me.Columns("KeyCodFis")
            Me.dcCodFis = Me.Columns("CodFis")
            Me.dcUtili = Me.Columns("Utili")
            Me.dcImposta = Me.Columns("Imposta")
            Me.dcSys_NumArc = Me.Columns("Sys_NumArc")
            Me.dcSys_Identity = Me.Columns("Sys_Identity")
            Me.dcSys_NumDic = Me.Columns("Sys_NumDic")
        End Sub

        Private Sub InitClass()


            Me.dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1

            Me.Columns.Add(dcFLAG)


            Me.dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6

            Me.Columns.Add(dcDatVar)


            Me.dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4

            Me.Columns.Add(dcOraVar)


            Me.dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1

            Me.Columns.Add(dcFlagEdit)


            Me.dcChiavePadreDic = New System.Data.DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", True)

            Me.Columns.Add(dcChiavePadreDic)


            Me.dcChiavePadreCustom = New System.Data.DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", True)

            Me.Columns.Add(dcChiavePadreCustom)


            Me.dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)

            Me.Columns.Add(dcChiaveCustom)


            Me.dcKeyCodFis = New System.Data.DataColumn("KeyCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyCodFis.MaxLength = 16
            Me.dcKeyCodFis.ExtendedProperties.Add("PK", True)

            Me.Columns.Add(dcKeyCodFis)


            Me.dcCodFis = New System.Data.DataColumn("CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFis.MaxLength = 16

            Me.Columns.Add(dcCodFis)


            Me.dcUtili = New System.Data.DataColumn("Utili", GetType(System.Int64), Nothing, System.Data.MappingType.Element)

            Me.Columns.Add(dcUtili)


            Me.dcImposta = New System.Data.DataColumn("Imposta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)

            Me.Columns.Add(dcImposta)

            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, MappingType.Element)
            dcSys_NumArc.MaxLength = 3

            Columns.Add(dcSys_NumArc)

            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1

            Columns.Add(dcSys_Identity)

            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, MappingType.Element)
            dcSys_NumDic.AllowDBNull = False

            Columns.Add(dcSys_NumDic)


            Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_102", New System.Data.DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcSys_NumArc, Me.dcSys_Identity}, True))
        End Sub
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        Public ReadOnly Property ChiavePadreDicColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property
        Public ReadOnly Property ChiavePadreCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property
        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        Public ReadOnly Property KeyCodFisColumn() As System.Data.DataColumn
            Get
                Return Me.dcKeyCodFis
            End Get
        End Property
        Public ReadOnly Property CodFisColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property
        Public ReadOnly Property UtiliColumn() As System.Data.DataColumn
            Get
                Return Me.dcUtili
            End Get
        End Property
        Public ReadOnly Property ImpostaColumn() As System.Data.DataColumn
            Get
                Return Me.dcImposta
            End Get
        End Property
        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

#Region " Shadows methods "
        Public Shadows ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property
        Public Shadows ReadOnly Property Item(ByVal index As Integer) As _750_102Row
            Get
                Return CType(MyBase.Rows(index), _750_102Row)
            End Get
        End Property

        Public Overrides Function Clone() As System.Data.DataTable
            Dim tb750_102 As _750_102DataTable = CType(MyBase.Clone(), _750_102DataTable)
            tb750_102.InitVars()
            Return tb750_102

        End Function

        Public Shadows Function New_750_102Row() As _750_102Row
            Return CType(MyBase.NewRow(), _750_102Row)
        End Function
        Public Shadows Sub Remove_750_102Row(ByVal row As _750_102Row)
            MyBase.Rows.Remove(row)
        End Sub
        Public Sub Add_750_102Row(ByVal row As _750_102Row)
            MyBase.Rows.Add(row)
        End Sub

        Public Overloads Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_102Row(builder)
        End Function
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_102Row)
        End Function

#End Region

#Region " Find Methods "


        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Int32) As _750_102Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_102Row)
        End Function


#End Region
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_102Row
        Inherits DataRowBase


        Private dt750_102 As _750_102DataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)


            Me.dt750_102 = CType(MyBase.Table, _750_102DataTable)

        End Sub

        Public Property FLAG() As String
            Get
                Dim result As String = MyBase.GetFieldString(Me(Me.dt750_102.FLAGColumn), Me.dt750_102.FLAGColumn.ColumnName)

                Return result
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_102.FLAGColumn), Value, dt750_102.FLAGColumn.ColumnName)
            End Set
        End Property
        Public Property DatVar() As String
            Get
                Dim result As String = MyBase.GetFieldString(Me(Me.dt750_102.DatVarColumn), Me.dt750_102.DatVarColumn.ColumnName)

                Return result
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_102.DatVarColumn), Value, dt750_102.DatVarColumn.ColumnName)
            End Set
        End Property
        Public Property OraVar() As String
            Get
                Dim result As String = MyBase.GetFieldString(Me(Me.dt750_102.OraVarColumn), Me.dt750_102.OraVarColumn.ColumnName)

                Return result
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_102.OraVarColumn), Value, dt750_102.OraVarColumn.ColumnName)
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                Dim result As String = MyBase.GetFieldString(Me(Me.dt750_102.FlagEditColumn), Me.dt750_102.FlagEditColumn.ColumnName)

                Return result
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_102.FlagEditColumn), Value, dt750_102.FlagEditColumn.ColumnName)
            End Set
        End Property
        Public Property ChiavePadreDic() As String
            Get
                Dim result As String = MyBase.GetFieldString(Me(Me.dt750_102.ChiavePadreDicColumn), Me.dt750_102.ChiavePadreDicColumn.ColumnName)

                Return result
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_102.ChiavePadreDicColumn), Value, dt750_102.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property
        Public Property ChiavePadreCustom() As String
            Get
                Dim result As String = MyBase.GetFieldString(Me(Me.dt750_102.ChiavePadreCustomColumn), Me.dt750_102.ChiavePadreCustomColumn.ColumnName)

                Return result
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_102.ChiavePadreCustomColumn), Value, dt750_102.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                Dim result As String = MyBase.GetFieldString(Me(Me.dt750_102.ChiaveCustomColumn), Me.dt750_102.ChiaveCustomColumn.ColumnName)

                Return result
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_102.ChiaveCustomColumn), Value, dt750_102.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        Public Property KeyCodFis() As String
            Get
                Dim result As String = MyBase.GetFieldString(Me(Me.dt750_102.KeyCodFisColumn), Me.dt750_102.KeyCodFisColumn.ColumnName)

                Return result
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_102.KeyCodFisColumn), Value, dt750_102.KeyCodFisColumn.ColumnName)
            End Set
        End Property
        Public Property CodFis() As String
            Get
                Dim result As String = MyBase.GetFieldString(Me(Me.dt750_102.CodFisColumn), Me.dt750_102.CodFisColumn.ColumnName)

                Return result
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_102.CodFisColumn), Value, dt750_102.CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property Utili() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_102.UtiliColumn), Me.dt750_102.UtiliColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dt750_102.UtiliColumn), Value, dt750_102.UtiliColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Utili(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_102.UtiliColumn), dt750_102.UtiliColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Imposta() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_102.ImpostaColumn), Me.dt750_102.ImpostaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dt750_102.ImpostaColumn), Value, dt750_102.ImpostaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_102.ImpostaColumn), dt750_102.ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Sys_NumArc() As String
            Get
                Dim result As String = MyBase.GetFieldString(Me(Me.dt750_102.Sys_NumArcColumn), Me.dt750_102.Sys_NumArcColumn.ColumnName)

                Return result
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_102.Sys_NumArcColumn), Value, dt750_102.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_Identity() As Int32
            Get
                Dim result As Int32 = MyBase.GetFieldInt(Me(Me.dt750_102.Sys_IdentityColumn), Me.dt750_102.Sys_IdentityColumn.ColumnName)

                Return result
            End Get
            Set(ByVal Value As Int32)
                MyBase.SetField(Me(dt750_102.Sys_IdentityColumn), Value, dt750_102.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_NumDic() As Int32
            Get
                Dim result As Int32 = MyBase.GetFieldInt(Me(Me.dt750_102.Sys_NumDicColumn), Me.dt750_102.Sys_NumDicColumn.ColumnName)

                Return result
            End Get
            Set(ByVal Value As Int32)
                MyBase.SetField(Me(dt750_102.Sys_NumDicColumn), Value, dt750_102.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class


End Class
