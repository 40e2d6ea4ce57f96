Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports Bridator.Framework.Base.Serv_DefBase

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_162
    Inherits DataSetBase

    Private dt750_162 As _750_162DataTable

#Region "costruttore"
    Public Sub New()
        MyBase.New
        Me.InitClass
    End Sub

    '''<summary>
    '''Required by designer
    '''</summary>
    <EditorBrowsable(EditorBrowsableState.Never)>  _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New

        'I can't leave it as my XSD because that creates and infinite recursion
        '(the XSD reads MyClass() and Schema property calls ToString() which calls the XSD...)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If strSchema IsNot Nothing Then
            Dim ds As New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If ds.Tables("750_162") IsNot Nothing Then
                Me.Tables.Add(New _750_162DataTable(ds.Tables("750_162")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        Me.dt750_162 = CType(Me.Tables("750_162"), _750_162DataTable)

        If Me.dt750_162 IsNot Nothing Then
            Me.dt750_162.InitVars()
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ds750_162"
        Me.EnforceConstraints = true

        Me.dt750_162 = New _750_162DataTable
        Me.Tables.Add(Me.dt750_162)
    End Sub


    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function

#End Region

    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        For Each dt As DataTable In Tables
            If dt.GetType.Equals(objtype) Then
                Return CType(dt, DataTableBase)
            End If
        Next

        ' altrimenti ritorna nulla
        Return Nothing
    End Function


    Public ReadOnly Property _750_162() As _750_162DataTable
        Get
            Return Me.dt750_162
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_162 = CType(MyBase.Clone, ds750_162)

        cln.InitVars()

        Return cln
    End Function

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_162DataTable
        Inherits DataTableBase
        Implements global.System.Collections.IEnumerable

        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcCalcProsp As DataColumn
        Private dcCodFis As DataColumn
        Private dcImpRedd As DataColumn
        Private dcSvalRil As DataColumn
        Private dcMinImp As DataColumn
        Private dcDisAttuali As DataColumn
        Private dcImpRilevante As DataColumn
        Private dcBeniAmmC1 As DataColumn
        Private dcBeniAmmC2 As DataColumn
        Private dcBeniAmmC3 As DataColumn
        Private dcBeniAmmC4 As DataColumn
        Private dcBeniAmmC5 As DataColumn
        Private dcAltriElemC1 As DataColumn
        Private dcAltriElemC2 As DataColumn
        Private dcAltriElemC3 As DataColumn
        Private dcAltriElemC4 As DataColumn
        Private dcAltriElemC5 As DataColumn
        Private dcFondiAccC1 As DataColumn
        Private dcFondiAccC2 As DataColumn
        Private dcFondiAccC3 As DataColumn
        Private dcFondiAccC4 As DataColumn
        Private dcFondiAccC5 As DataColumn
        Private dcReddSocio As DataColumn
        Private dcReddRid_Flag As DataColumn
        Private dcReddRid As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        Friend Sub New()
            MyBase.New("750_162")
            Me.InitClass()

            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0

            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)

            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0

            Me.ProgramNs = "obbedor"
        End Sub


        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcCalcProsp = MyBase.Columns("CalcProsp")
            Me.dcCodFis = MyBase.Columns("CodFis")
            Me.dcImpRedd = MyBase.Columns("ImpRedd")
            Me.dcSvalRil = MyBase.Columns("SvalRil")
            Me.dcMinImp = MyBase.Columns("MinImp")
            Me.dcDisAttuali = MyBase.Columns("DisAttuali")
            Me.dcImpRilevante = MyBase.Columns("ImpRilevante")
            Me.dcBeniAmmC1 = MyBase.Columns("BeniAmmC1")
            Me.dcBeniAmmC2 = MyBase.Columns("BeniAmmC2")
            Me.dcBeniAmmC3 = MyBase.Columns("BeniAmmC3")
            Me.dcBeniAmmC4 = MyBase.Columns("BeniAmmC4")
            Me.dcBeniAmmC5 = MyBase.Columns("BeniAmmC5")
            Me.dcAltriElemC1 = MyBase.Columns("AltriElemC1")
            Me.dcAltriElemC2 = MyBase.Columns("AltriElemC2")
            Me.dcAltriElemC3 = MyBase.Columns("AltriElemC3")
            Me.dcAltriElemC4 = MyBase.Columns("AltriElemC4")
            Me.dcAltriElemC5 = MyBase.Columns("AltriElemC5")
            Me.dcFondiAccC1 = MyBase.Columns("FondiAccC1")
            Me.dcFondiAccC2 = MyBase.Columns("FondiAccC2")
            Me.dcFondiAccC3 = MyBase.Columns("FondiAccC3")
            Me.dcFondiAccC4 = MyBase.Columns("FondiAccC4")
            Me.dcFondiAccC5 = MyBase.Columns("FondiAccC5")
            Me.dcReddSocio = MyBase.Columns("ReddSocio")
            Me.dcReddRid_Flag = MyBase.Columns("ReddRid_Flag")
            Me.dcReddRid = MyBase.Columns("ReddRid")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)

            Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)

            Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)

            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)

            Me.dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(String), Nothing, MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreDic)

            Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(String), Nothing, MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)

            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiaveCustom)

            Me.dcChiaveMov = New DataColumn("ChiaveMov", GetType(String), Nothing, MappingType.Element)
            Me.dcChiaveMov.MaxLength = 4
            Me.dcChiaveMov.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiaveMov)

            Me.dcCalcProsp = New DataColumn("CalcProsp", GetType(Short), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcCalcProsp)

            Me.dcCodFis = New DataColumn("CodFis", GetType(String), Nothing, MappingType.Element)
            Me.dcCodFis.MaxLength = 11
            MyBase.Columns.Add(Me.dcCodFis)

            Me.dcImpRedd = New DataColumn("ImpRedd", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcImpRedd)

            Me.dcSvalRil = New DataColumn("SvalRil", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcSvalRil)

            Me.dcMinImp = New DataColumn("MinImp", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcMinImp)

            Me.dcDisAttuali = New DataColumn("DisAttuali", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcDisAttuali)

            Me.dcImpRilevante = New DataColumn("ImpRilevante", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcImpRilevante)

            Me.dcBeniAmmC1 = New DataColumn("BeniAmmC1", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcBeniAmmC1)

            Me.dcBeniAmmC2 = New DataColumn("BeniAmmC2", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcBeniAmmC2)

            Me.dcBeniAmmC3 = New DataColumn("BeniAmmC3", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcBeniAmmC3)

            Me.dcBeniAmmC4 = New DataColumn("BeniAmmC4", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcBeniAmmC4)

            Me.dcBeniAmmC5 = New DataColumn("BeniAmmC5", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcBeniAmmC5)

            Me.dcAltriElemC1 = New DataColumn("AltriElemC1", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcAltriElemC1)

            Me.dcAltriElemC2 = New DataColumn("AltriElemC2", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcAltriElemC2)

            Me.dcAltriElemC3 = New DataColumn("AltriElemC3", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcAltriElemC3)

            Me.dcAltriElemC4 = New DataColumn("AltriElemC4", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcAltriElemC4)

            Me.dcAltriElemC5 = New DataColumn("AltriElemC5", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcAltriElemC5)

            Me.dcFondiAccC1 = New DataColumn("FondiAccC1", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcFondiAccC1)

            Me.dcFondiAccC2 = New DataColumn("FondiAccC2", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcFondiAccC2)

            Me.dcFondiAccC3 = New DataColumn("FondiAccC3", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcFondiAccC3)

            Me.dcFondiAccC4 = New DataColumn("FondiAccC4", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcFondiAccC4)

            Me.dcFondiAccC5 = New DataColumn("FondiAccC5", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcFondiAccC5)

            Me.dcReddSocio = New DataColumn("ReddSocio", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcReddSocio)

            Me.dcReddRid_Flag = New DataColumn("ReddRid_Flag", GetType(Short), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcReddRid_Flag)

            Me.dcReddRid = New DataColumn("ReddRid", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcReddRid)

            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)

            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = false
            Me.dcSys_Identity.AutoIncrement = true
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)

            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Integer), Nothing, MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = false
            MyBase.Columns.Add(Me.dcSys_NumDic)

            MyBase.Constraints.Add(New UniqueConstraint("Uqc750_162", New DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcChiaveMov, Me.dcSys_NumArc}, true))


        End Sub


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

        Public ReadOnly Property ChiavePadreDicColumn() As DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property

        Public ReadOnly Property ChiavePadreCustomColumn() As DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveMovColumn() As DataColumn
            Get
                Return Me.dcChiaveMov
            End Get
        End Property

        Public ReadOnly Property CalcProspColumn() As DataColumn
            Get
                Return Me.dcCalcProsp
            End Get
        End Property

        Public ReadOnly Property CodFisColumn() As DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property

        Public ReadOnly Property ImpReddColumn() As DataColumn
            Get
                Return Me.dcImpRedd
            End Get
        End Property

        Public ReadOnly Property SvalRilColumn() As DataColumn
            Get
                Return Me.dcSvalRil
            End Get
        End Property

        Public ReadOnly Property MinImpColumn() As DataColumn
            Get
                Return Me.dcMinImp
            End Get
        End Property

        Public ReadOnly Property DisAttualiColumn() As DataColumn
            Get
                Return Me.dcDisAttuali
            End Get
        End Property

        Public ReadOnly Property ImpRilevanteColumn() As DataColumn
            Get
                Return Me.dcImpRilevante
            End Get
        End Property

        Public ReadOnly Property BeniAmmC1Column() As DataColumn
            Get
                Return Me.dcBeniAmmC1
            End Get
        End Property

        Public ReadOnly Property BeniAmmC2Column() As DataColumn
            Get
                Return Me.dcBeniAmmC2
            End Get
        End Property

        Public ReadOnly Property BeniAmmC3Column() As DataColumn
            Get
                Return Me.dcBeniAmmC3
            End Get
        End Property

        Public ReadOnly Property BeniAmmC4Column() As DataColumn
            Get
                Return Me.dcBeniAmmC4
            End Get
        End Property

        Public ReadOnly Property BeniAmmC5Column() As DataColumn
            Get
                Return Me.dcBeniAmmC5
            End Get
        End Property

        Public ReadOnly Property AltriElemC1Column() As DataColumn
            Get
                Return Me.dcAltriElemC1
            End Get
        End Property

        Public ReadOnly Property AltriElemC2Column() As DataColumn
            Get
                Return Me.dcAltriElemC2
            End Get
        End Property

        Public ReadOnly Property AltriElemC3Column() As DataColumn
            Get
                Return Me.dcAltriElemC3
            End Get
        End Property

        Public ReadOnly Property AltriElemC4Column() As DataColumn
            Get
                Return Me.dcAltriElemC4
            End Get
        End Property

        Public ReadOnly Property AltriElemC5Column() As DataColumn
            Get
                Return Me.dcAltriElemC5
            End Get
        End Property

        Public ReadOnly Property FondiAccC1Column() As DataColumn
            Get
                Return Me.dcFondiAccC1
            End Get
        End Property

        Public ReadOnly Property FondiAccC2Column() As DataColumn
            Get
                Return Me.dcFondiAccC2
            End Get
        End Property

        Public ReadOnly Property FondiAccC3Column() As DataColumn
            Get
                Return Me.dcFondiAccC3
            End Get
        End Property

        Public ReadOnly Property FondiAccC4Column() As DataColumn
            Get
                Return Me.dcFondiAccC4
            End Get
        End Property

        Public ReadOnly Property FondiAccC5Column() As DataColumn
            Get
                Return Me.dcFondiAccC5
            End Get
        End Property

        Public ReadOnly Property ReddSocioColumn() As DataColumn
            Get
                Return Me.dcReddSocio
            End Get
        End Property

        Public ReadOnly Property ReddRid_FlagColumn() As DataColumn
            Get
                Return Me.dcReddRid_Flag
            End Get
        End Property

        Public ReadOnly Property ReddRidColumn() As DataColumn
            Get
                Return Me.dcReddRid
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

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_162Row
            Get
                Return CType(Me.Rows(index), _750_162Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            Dim cln As _750_162DataTable = CType(MyBase.Clone, _750_162DataTable)

            cln.InitVars()

            Return cln
        End Function

        Public Function New_750_162Row() As _750_162Row
            Return CType(Me.NewRow, _750_162Row)
        End Function

        Public Sub Remove_750_162Row(ByVal row As _750_162Row)
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_162Row(ByVal row As _750_162Row)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_162Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(_750_162Row)
        End Function


        Public Function FindByKey(ChiavePadreDic As String, ChiavePadreCustom As String, ChiaveCustom As String, ChiaveMov As String, Sys_NumArc As String) As _750_162Row
            Return CType(Me.Rows.Find(New [Object]() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_162Row)
        End Function

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_162Row
        Inherits DataRowBase

        Private dt750_162 As _750_162DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)

            Me.dt750_162 = CType(Me.Table, _750_162DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_162.FLAGColumn), Me.dt750_162.FLAGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.FLAGColumn), value, Me.dt750_162.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_162.DatVarColumn), Me.dt750_162.DatVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.DatVarColumn), value, Me.dt750_162.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_162.OraVarColumn), Me.dt750_162.OraVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.OraVarColumn), value, Me.dt750_162.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_162.FlagEditColumn), Me.dt750_162.FlagEditColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.FlagEditColumn), value, Me.dt750_162.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_162.ChiavePadreDicColumn), Me.dt750_162.ChiavePadreDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.ChiavePadreDicColumn), value, Me.dt750_162.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_162.ChiavePadreCustomColumn), Me.dt750_162.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.ChiavePadreCustomColumn), value, Me.dt750_162.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_162.ChiaveCustomColumn), Me.dt750_162.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.ChiaveCustomColumn), value, Me.dt750_162.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_162.ChiaveMovColumn), Me.dt750_162.ChiaveMovColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.ChiaveMovColumn), value, Me.dt750_162.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property CalcProsp() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_162.CalcProspColumn), Me.dt750_162.CalcProspColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.CalcProspColumn), value, Me.dt750_162.CalcProspColumn.ColumnName)
            End Set
        End Property

        Public Property CodFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_162.CodFisColumn), Me.dt750_162.CodFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.CodFisColumn), value, Me.dt750_162.CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property ImpRedd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.ImpReddColumn), Me.dt750_162.ImpReddColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.ImpReddColumn), value, Me.dt750_162.ImpReddColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpRedd(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.ImpReddColumn), Me.dt750_162.ImpReddColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SvalRil() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.SvalRilColumn), Me.dt750_162.SvalRilColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.SvalRilColumn), value, Me.dt750_162.SvalRilColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property SvalRil(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.SvalRilColumn), Me.dt750_162.SvalRilColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property MinImp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.MinImpColumn), Me.dt750_162.MinImpColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.MinImpColumn), value, Me.dt750_162.MinImpColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property MinImp(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.MinImpColumn), Me.dt750_162.MinImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DisAttuali() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.DisAttualiColumn), Me.dt750_162.DisAttualiColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.DisAttualiColumn), value, Me.dt750_162.DisAttualiColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property DisAttuali(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.DisAttualiColumn), Me.dt750_162.DisAttualiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpRilevante() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.ImpRilevanteColumn), Me.dt750_162.ImpRilevanteColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.ImpRilevanteColumn), value, Me.dt750_162.ImpRilevanteColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property ImpRilevante(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.ImpRilevanteColumn), Me.dt750_162.ImpRilevanteColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BeniAmmC1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.BeniAmmC1Column), Me.dt750_162.BeniAmmC1Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.BeniAmmC1Column), value, Me.dt750_162.BeniAmmC1Column.ColumnName)
            End Set
        End Property

        ReadOnly Property BeniAmmC1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.BeniAmmC1Column), Me.dt750_162.BeniAmmC1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BeniAmmC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.BeniAmmC2Column), Me.dt750_162.BeniAmmC2Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.BeniAmmC2Column), value, Me.dt750_162.BeniAmmC2Column.ColumnName)
            End Set
        End Property

        ReadOnly Property BeniAmmC2(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.BeniAmmC2Column), Me.dt750_162.BeniAmmC2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BeniAmmC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.BeniAmmC3Column), Me.dt750_162.BeniAmmC3Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.BeniAmmC3Column), value, Me.dt750_162.BeniAmmC3Column.ColumnName)
            End Set
        End Property

        ReadOnly Property BeniAmmC3(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.BeniAmmC3Column), Me.dt750_162.BeniAmmC3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BeniAmmC4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.BeniAmmC4Column), Me.dt750_162.BeniAmmC4Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.BeniAmmC4Column), value, Me.dt750_162.BeniAmmC4Column.ColumnName)
            End Set
        End Property

        ReadOnly Property BeniAmmC4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.BeniAmmC4Column), Me.dt750_162.BeniAmmC4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BeniAmmC5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.BeniAmmC5Column), Me.dt750_162.BeniAmmC5Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.BeniAmmC5Column), value, Me.dt750_162.BeniAmmC5Column.ColumnName)
            End Set
        End Property

        ReadOnly Property BeniAmmC5(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.BeniAmmC5Column), Me.dt750_162.BeniAmmC5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriElemC1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.AltriElemC1Column), Me.dt750_162.AltriElemC1Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.AltriElemC1Column), value, Me.dt750_162.AltriElemC1Column.ColumnName)
            End Set
        End Property

        ReadOnly Property AltriElemC1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.AltriElemC1Column), Me.dt750_162.AltriElemC1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriElemC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.AltriElemC2Column), Me.dt750_162.AltriElemC2Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.AltriElemC2Column), value, Me.dt750_162.AltriElemC2Column.ColumnName)
            End Set
        End Property

        ReadOnly Property AltriElemC2(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.AltriElemC2Column), Me.dt750_162.AltriElemC2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriElemC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.AltriElemC3Column), Me.dt750_162.AltriElemC3Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.AltriElemC3Column), value, Me.dt750_162.AltriElemC3Column.ColumnName)
            End Set
        End Property

        ReadOnly Property AltriElemC3(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.AltriElemC3Column), Me.dt750_162.AltriElemC3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriElemC4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.AltriElemC4Column), Me.dt750_162.AltriElemC4Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.AltriElemC4Column), value, Me.dt750_162.AltriElemC4Column.ColumnName)
            End Set
        End Property

        ReadOnly Property AltriElemC4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.AltriElemC4Column), Me.dt750_162.AltriElemC4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriElemC5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.AltriElemC5Column), Me.dt750_162.AltriElemC5Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.AltriElemC5Column), value, Me.dt750_162.AltriElemC5Column.ColumnName)
            End Set
        End Property

        ReadOnly Property AltriElemC5(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.AltriElemC5Column), Me.dt750_162.AltriElemC5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FondiAccC1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.FondiAccC1Column), Me.dt750_162.FondiAccC1Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.FondiAccC1Column), value, Me.dt750_162.FondiAccC1Column.ColumnName)
            End Set
        End Property

        ReadOnly Property FondiAccC1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.FondiAccC1Column), Me.dt750_162.FondiAccC1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FondiAccC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.FondiAccC2Column), Me.dt750_162.FondiAccC2Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.FondiAccC2Column), value, Me.dt750_162.FondiAccC2Column.ColumnName)
            End Set
        End Property

        ReadOnly Property FondiAccC2(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.FondiAccC2Column), Me.dt750_162.FondiAccC2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FondiAccC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.FondiAccC3Column), Me.dt750_162.FondiAccC3Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.FondiAccC3Column), value, Me.dt750_162.FondiAccC3Column.ColumnName)
            End Set
        End Property

        ReadOnly Property FondiAccC3(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.FondiAccC3Column), Me.dt750_162.FondiAccC3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FondiAccC4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.FondiAccC4Column), Me.dt750_162.FondiAccC4Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.FondiAccC4Column), value, Me.dt750_162.FondiAccC4Column.ColumnName)
            End Set
        End Property

        ReadOnly Property FondiAccC4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.FondiAccC4Column), Me.dt750_162.FondiAccC4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FondiAccC5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.FondiAccC5Column), Me.dt750_162.FondiAccC5Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.FondiAccC5Column), value, Me.dt750_162.FondiAccC5Column.ColumnName)
            End Set
        End Property

        ReadOnly Property FondiAccC5(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.FondiAccC5Column), Me.dt750_162.FondiAccC5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ReddSocio() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.ReddSocioColumn), Me.dt750_162.ReddSocioColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.ReddSocioColumn), value, Me.dt750_162.ReddSocioColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property ReddSocio(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.ReddSocioColumn), Me.dt750_162.ReddSocioColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ReddRid_Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_162.ReddRid_FlagColumn), Me.dt750_162.ReddRid_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.ReddRid_FlagColumn), value, Me.dt750_162.ReddRid_FlagColumn.ColumnName)
            End Set
        End Property

        Public Property ReddRid() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.ReddRidColumn), Me.dt750_162.ReddRidColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.ReddRidColumn), value, Me.dt750_162.ReddRidColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property ReddRid(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_162.ReddRidColumn), Me.dt750_162.ReddRidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_162.Sys_NumArcColumn), Me.dt750_162.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.Sys_NumArcColumn), value, Me.dt750_162.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_162.Sys_IdentityColumn), Me.dt750_162.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.Sys_IdentityColumn), value, Me.dt750_162.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_162.Sys_NumDicColumn), Me.dt750_162.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_162.Sys_NumDicColumn), value, Me.dt750_162.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
