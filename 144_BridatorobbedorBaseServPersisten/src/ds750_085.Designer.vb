Option Explicit On
Option Strict Off

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class ds750_085
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Private dt750_085 As _750_085DataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
    End Sub
    
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_085")) Is Nothing) Then
                MyBase.Tables.Add(New _750_085DataTable(ds.Tables("750_085")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
    End Sub
    
    Friend Sub InitVars()
        Me.dt750_085 = CType(MyBase.Tables("750_085"),_750_085DataTable)
        If (Not (Me.dt750_085) Is Nothing) Then
            Me.dt750_085.InitVars
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "ds750_085"
        Me.EnforceConstraints = true
        Me.dt750_085 = New _750_085DataTable()
        MyBase.Tables.Add(Me.dt750_085)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Public Function GetTabellaByType(ByVal objtype As Type) As Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim dt As Global.System.Data.DataTable
        For Each dt In MyBase.Tables
            If Object.Equals(dt.GetType, objtype) Then
                Return CType(dt,Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    
    Public ReadOnly Property _750_085() As _750_085DataTable
        Get
            Return Me.dt750_085
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ds750_085 = CType(MyBase.Clone,ds750_085)
        cln.InitVars
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_085DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcDatVar As Global.System.Data.DataColumn
        
        Private dcOraVar As Global.System.Data.DataColumn
        
        Private dcFlagEdit As Global.System.Data.DataColumn
        
        Private dcChiavePadre As Global.System.Data.DataColumn
        
        Private dcChiaveCustom As Global.System.Data.DataColumn
        
        Private dcCalcolo As Global.System.Data.DataColumn
        
        Private dcV10_Utilizzo As Global.System.Data.DataColumn
        
        Private dcV10_CodFis As Global.System.Data.DataColumn
        
        Private dcV10_Denom As Global.System.Data.DataColumn
        
        Private dcV12_Codif As Global.System.Data.DataColumn
        
        Private dcV12_Descr As Global.System.Data.DataColumn
        
        Private dcV12_Mod As Global.System.Data.DataColumn
        
        Private dcV12_Anno As Global.System.Data.DataColumn
        
        Private dcV13_TipoOp As Global.System.Data.DataColumn
        
        Private dcV13_NumSogg As Global.System.Data.DataColumn
        
        Private dcV13_Data As Global.System.Data.DataColumn
        
        Private dcV14 As Global.System.Data.DataColumn
        
        Private dcV15 As Global.System.Data.DataColumn
        
        Private dcV16_c1 As Global.System.Data.DataColumn
        
        Private dcV16_c2 As Global.System.Data.DataColumn
        
        Private dcV16_c3 As Global.System.Data.DataColumn
        
        Private dcV17_Partec As Global.System.Data.DataColumn
        
        Private dcV18_c1 As Global.System.Data.DataColumn
        
        Private dcV18_c2 As Global.System.Data.DataColumn
        
        Private dcV18_c3 As Global.System.Data.DataColumn
        
        Private dcV19_c1 As Global.System.Data.DataColumn
        
        Private dcV19_c2 As Global.System.Data.DataColumn
        
        Private dcV19_c3 As Global.System.Data.DataColumn
        
        Private dcV20 As Global.System.Data.DataColumn
        
        Private dcV21 As Global.System.Data.DataColumn
        
        Private dcV23c1 As Global.System.Data.DataColumn
        
        Private dcV23c2 As Global.System.Data.DataColumn
        
        Private dcV24c1 As Global.System.Data.DataColumn
        
        Private dcV24c2 As Global.System.Data.DataColumn
        
        Private dcV25c1 As Global.System.Data.DataColumn
        
        Private dcV25c2 As Global.System.Data.DataColumn
        
        Private dcV26_CodFis As Global.System.Data.DataColumn
        
        Private dcV26_Denom As Global.System.Data.DataColumn
        
        Private dcV27_Codif As Global.System.Data.DataColumn
        
        Private dcV27_Descr As Global.System.Data.DataColumn
        
        Private dcV27_Mod As Global.System.Data.DataColumn
        
        Private dcV27_Anno As Global.System.Data.DataColumn
        
        Private dcV27_Data As Global.System.Data.DataColumn
        
        Private dcV28 As Global.System.Data.DataColumn
        
        Private dcV29c2 As Global.System.Data.DataColumn
        
        Private dcV29c3 As Global.System.Data.DataColumn
        
        Private dcV30c3 As Global.System.Data.DataColumn
        
        Private dcV31c1 As Global.System.Data.DataColumn
        
        Private dcV31c2 As Global.System.Data.DataColumn
        
        Private dcV31c3 As Global.System.Data.DataColumn
        
        Private dcV32c1 As Global.System.Data.DataColumn
        
        Private dcV32c2 As Global.System.Data.DataColumn
        
        Private dcV32c3 As Global.System.Data.DataColumn
        
        Private dcV33c1 As Global.System.Data.DataColumn
        
        Private dcV33c2 As Global.System.Data.DataColumn
        
        Private dcV33c3 As Global.System.Data.DataColumn
        
        Private dcV34c1 As Global.System.Data.DataColumn
        
        Private dcV34c2 As Global.System.Data.DataColumn
        
        Private dcV34c3 As Global.System.Data.DataColumn
        
        Private dcV35c2 As Global.System.Data.DataColumn
        
        Private dcV35c3 As Global.System.Data.DataColumn
        
        Private dcV36c1 As Global.System.Data.DataColumn
        
        Private dcV36c2 As Global.System.Data.DataColumn
        
        Private dcV36c3 As Global.System.Data.DataColumn
        
        Private dcV37c1 As Global.System.Data.DataColumn
        
        Private dcV37c2 As Global.System.Data.DataColumn
        
        Private dcV37c3 As Global.System.Data.DataColumn
        
        Private dcV38c1 As Global.System.Data.DataColumn
        
        Private dcV38c2 As Global.System.Data.DataColumn
        
        Private dcV38c3 As Global.System.Data.DataColumn
        
        Private dcV39c1 As Global.System.Data.DataColumn
        
        Private dcV39c2 As Global.System.Data.DataColumn
        
        Private dcV39c3 As Global.System.Data.DataColumn
        
        Private dcV40 As Global.System.Data.DataColumn
        
        Private dcV41 As Global.System.Data.DataColumn
        
        Private dcV42 As Global.System.Data.DataColumn
        
        Private dcV43 As Global.System.Data.DataColumn
        
        Private dcV44 As Global.System.Data.DataColumn
        
        Private dcV45 As Global.System.Data.DataColumn
        
        Private dcV46c1 As Global.System.Data.DataColumn
        
        Private dcV46c2 As Global.System.Data.DataColumn
        
        Private dcV47c1 As Global.System.Data.DataColumn
        
        Private dcV47c2 As Global.System.Data.DataColumn
        
        Private dcV48c1 As Global.System.Data.DataColumn
        
        Private dcV48c2 As Global.System.Data.DataColumn
        
        Private dcV49c1 As Global.System.Data.DataColumn
        
        Private dcV49c2 As Global.System.Data.DataColumn
        
        Private dcV50c1 As Global.System.Data.DataColumn
        
        Private dcV50c2 As Global.System.Data.DataColumn
        
        Private dcV51c1 As Global.System.Data.DataColumn
        
        Private dcV51c2 As Global.System.Data.DataColumn
        
        Private dcV51c3 As Global.System.Data.DataColumn
        
        Private dcV51c4 As Global.System.Data.DataColumn
        
        Private dcV51c5 As Global.System.Data.DataColumn
        
        Private dcV51c6 As Global.System.Data.DataColumn
        
        Private dcV51c1_2 As Global.System.Data.DataColumn
        
        Private dcV51c2_2 As Global.System.Data.DataColumn
        
        Private dcV51c3_2 As Global.System.Data.DataColumn
        
        Private dcV51c4_2 As Global.System.Data.DataColumn
        
        Private dcV51c5_2 As Global.System.Data.DataColumn
        
        Private dcV51c6_2 As Global.System.Data.DataColumn
        
        Private dcV52c1 As Global.System.Data.DataColumn
        
        Private dcV52c2 As Global.System.Data.DataColumn
        
        Private dcV52c3 As Global.System.Data.DataColumn
        
        Private dcV52c4 As Global.System.Data.DataColumn
        
        Private dcV52c5 As Global.System.Data.DataColumn
        
        Private dcV52c6 As Global.System.Data.DataColumn
        
        Private dcV52c1_2 As Global.System.Data.DataColumn
        
        Private dcV52c2_2 As Global.System.Data.DataColumn
        
        Private dcV52c3_2 As Global.System.Data.DataColumn
        
        Private dcV52c4_2 As Global.System.Data.DataColumn
        
        Private dcV52c5_2 As Global.System.Data.DataColumn
        
        Private dcV52c6_2 As Global.System.Data.DataColumn
        
        Private dcV53c1 As Global.System.Data.DataColumn
        
        Private dcV53c2 As Global.System.Data.DataColumn
        
        Private dcV54_CodFis As Global.System.Data.DataColumn
        
        Private dcV54_Denom As Global.System.Data.DataColumn
        
        Private dcV55_Codif As Global.System.Data.DataColumn
        
        Private dcV55_Descr As Global.System.Data.DataColumn
        
        Private dcV55_Mod As Global.System.Data.DataColumn
        
        Private dcV55_Anno As Global.System.Data.DataColumn
        
        Private dcV55_Data As Global.System.Data.DataColumn
        
        Private dcV56 As Global.System.Data.DataColumn
        
        Private dcProvenienza As Global.System.Data.DataColumn
        
        Private dcProCodFis As Global.System.Data.DataColumn
        
        Private dcProStato As Global.System.Data.DataColumn
        
        Private dcV22 As Global.System.Data.DataColumn
        
        Private dcSys_NumArc As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcSys_NumDic As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("750_085")
            Me.InitClass
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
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
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCalcolo = MyBase.Columns("Calcolo")
            Me.dcV10_Utilizzo = MyBase.Columns("V10_Utilizzo")
            Me.dcV10_CodFis = MyBase.Columns("V10_CodFis")
            Me.dcV10_Denom = MyBase.Columns("V10_Denom")
            Me.dcV12_Codif = MyBase.Columns("V12_Codif")
            Me.dcV12_Descr = MyBase.Columns("V12_Descr")
            Me.dcV12_Mod = MyBase.Columns("V12_Mod")
            Me.dcV12_Anno = MyBase.Columns("V12_Anno")
            Me.dcV13_TipoOp = MyBase.Columns("V13_TipoOp")
            Me.dcV13_NumSogg = MyBase.Columns("V13_NumSogg")
            Me.dcV13_Data = MyBase.Columns("V13_Data")
            Me.dcV14 = MyBase.Columns("V14")
            Me.dcV15 = MyBase.Columns("V15")
            Me.dcV16_c1 = MyBase.Columns("V16_c1")
            Me.dcV16_c2 = MyBase.Columns("V16_c2")
            Me.dcV16_c3 = MyBase.Columns("V16_c3")
            Me.dcV17_Partec = MyBase.Columns("V17_Partec")
            Me.dcV18_c1 = MyBase.Columns("V18_c1")
            Me.dcV18_c2 = MyBase.Columns("V18_c2")
            Me.dcV18_c3 = MyBase.Columns("V18_c3")
            Me.dcV19_c1 = MyBase.Columns("V19_c1")
            Me.dcV19_c2 = MyBase.Columns("V19_c2")
            Me.dcV19_c3 = MyBase.Columns("V19_c3")
            Me.dcV20 = MyBase.Columns("V20")
            Me.dcV21 = MyBase.Columns("V21")
            Me.dcV23c1 = MyBase.Columns("V23c1")
            Me.dcV23c2 = MyBase.Columns("V23c2")
            Me.dcV24c1 = MyBase.Columns("V24c1")
            Me.dcV24c2 = MyBase.Columns("V24c2")
            Me.dcV25c1 = MyBase.Columns("V25c1")
            Me.dcV25c2 = MyBase.Columns("V25c2")
            Me.dcV26_CodFis = MyBase.Columns("V26_CodFis")
            Me.dcV26_Denom = MyBase.Columns("V26_Denom")
            Me.dcV27_Codif = MyBase.Columns("V27_Codif")
            Me.dcV27_Descr = MyBase.Columns("V27_Descr")
            Me.dcV27_Mod = MyBase.Columns("V27_Mod")
            Me.dcV27_Anno = MyBase.Columns("V27_Anno")
            Me.dcV27_Data = MyBase.Columns("V27_Data")
            Me.dcV28 = MyBase.Columns("V28")
            Me.dcV29c2 = MyBase.Columns("V29c2")
            Me.dcV29c3 = MyBase.Columns("V29c3")
            Me.dcV30c3 = MyBase.Columns("V30c3")
            Me.dcV31c1 = MyBase.Columns("V31c1")
            Me.dcV31c2 = MyBase.Columns("V31c2")
            Me.dcV31c3 = MyBase.Columns("V31c3")
            Me.dcV32c1 = MyBase.Columns("V32c1")
            Me.dcV32c2 = MyBase.Columns("V32c2")
            Me.dcV32c3 = MyBase.Columns("V32c3")
            Me.dcV33c1 = MyBase.Columns("V33c1")
            Me.dcV33c2 = MyBase.Columns("V33c2")
            Me.dcV33c3 = MyBase.Columns("V33c3")
            Me.dcV34c1 = MyBase.Columns("V34c1")
            Me.dcV34c2 = MyBase.Columns("V34c2")
            Me.dcV34c3 = MyBase.Columns("V34c3")
            Me.dcV35c2 = MyBase.Columns("V35c2")
            Me.dcV35c3 = MyBase.Columns("V35c3")
            Me.dcV36c1 = MyBase.Columns("V36c1")
            Me.dcV36c2 = MyBase.Columns("V36c2")
            Me.dcV36c3 = MyBase.Columns("V36c3")
            Me.dcV37c1 = MyBase.Columns("V37c1")
            Me.dcV37c2 = MyBase.Columns("V37c2")
            Me.dcV37c3 = MyBase.Columns("V37c3")
            Me.dcV38c1 = MyBase.Columns("V38c1")
            Me.dcV38c2 = MyBase.Columns("V38c2")
            Me.dcV38c3 = MyBase.Columns("V38c3")
            Me.dcV39c1 = MyBase.Columns("V39c1")
            Me.dcV39c2 = MyBase.Columns("V39c2")
            Me.dcV39c3 = MyBase.Columns("V39c3")
            Me.dcV40 = MyBase.Columns("V40")
            Me.dcV41 = MyBase.Columns("V41")
            Me.dcV42 = MyBase.Columns("V42")
            Me.dcV43 = MyBase.Columns("V43")
            Me.dcV44 = MyBase.Columns("V44")
            Me.dcV45 = MyBase.Columns("V45")
            Me.dcV46c1 = MyBase.Columns("V46c1")
            Me.dcV46c2 = MyBase.Columns("V46c2")
            Me.dcV47c1 = MyBase.Columns("V47c1")
            Me.dcV47c2 = MyBase.Columns("V47c2")
            Me.dcV48c1 = MyBase.Columns("V48c1")
            Me.dcV48c2 = MyBase.Columns("V48c2")
            Me.dcV49c1 = MyBase.Columns("V49c1")
            Me.dcV49c2 = MyBase.Columns("V49c2")
            Me.dcV50c1 = MyBase.Columns("V50c1")
            Me.dcV50c2 = MyBase.Columns("V50c2")
            Me.dcV51c1 = MyBase.Columns("V51c1")
            Me.dcV51c2 = MyBase.Columns("V51c2")
            Me.dcV51c3 = MyBase.Columns("V51c3")
            Me.dcV51c4 = MyBase.Columns("V51c4")
            Me.dcV51c5 = MyBase.Columns("V51c5")
            Me.dcV51c6 = MyBase.Columns("V51c6")
            Me.dcV51c1_2 = MyBase.Columns("V51c1_2")
            Me.dcV51c2_2 = MyBase.Columns("V51c2_2")
            Me.dcV51c3_2 = MyBase.Columns("V51c3_2")
            Me.dcV51c4_2 = MyBase.Columns("V51c4_2")
            Me.dcV51c5_2 = MyBase.Columns("V51c5_2")
            Me.dcV51c6_2 = MyBase.Columns("V51c6_2")
            Me.dcV52c1 = MyBase.Columns("V52c1")
            Me.dcV52c2 = MyBase.Columns("V52c2")
            Me.dcV52c3 = MyBase.Columns("V52c3")
            Me.dcV52c4 = MyBase.Columns("V52c4")
            Me.dcV52c5 = MyBase.Columns("V52c5")
            Me.dcV52c6 = MyBase.Columns("V52c6")
            Me.dcV52c1_2 = MyBase.Columns("V52c1_2")
            Me.dcV52c2_2 = MyBase.Columns("V52c2_2")
            Me.dcV52c3_2 = MyBase.Columns("V52c3_2")
            Me.dcV52c4_2 = MyBase.Columns("V52c4_2")
            Me.dcV52c5_2 = MyBase.Columns("V52c5_2")
            Me.dcV52c6_2 = MyBase.Columns("V52c6_2")
            Me.dcV53c1 = MyBase.Columns("V53c1")
            Me.dcV53c2 = MyBase.Columns("V53c2")
            Me.dcV54_CodFis = MyBase.Columns("V54_CodFis")
            Me.dcV54_Denom = MyBase.Columns("V54_Denom")
            Me.dcV55_Codif = MyBase.Columns("V55_Codif")
            Me.dcV55_Descr = MyBase.Columns("V55_Descr")
            Me.dcV55_Mod = MyBase.Columns("V55_Mod")
            Me.dcV55_Anno = MyBase.Columns("V55_Anno")
            Me.dcV55_Data = MyBase.Columns("V55_Data")
            Me.dcV56 = MyBase.Columns("V56")
            Me.dcProvenienza = MyBase.Columns("Provenienza")
            Me.dcProCodFis = MyBase.Columns("ProCodFis")
            Me.dcProStato = MyBase.Columns("ProStato")
            Me.dcV22 = MyBase.Columns("V22")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_085
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_085Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_085 As _750_085DataTable

        Public Property V18_c1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V18_c1Column), Me.dt750_085.V18_c1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V18_c1Column), value, Me.dt750_085.V18_c1Column.ColumnName)
            End Set
        End Property

        Public Property V18_c2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V18_c2Column), Me.dt750_085.V18_c2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V18_c2Column), value, Me.dt750_085.V18_c2Column.ColumnName)
            End Set
        End Property

        Public Property V18_c3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V18_c3Column), Me.dt750_085.V18_c3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V18_c3Column), value, Me.dt750_085.V18_c3Column.ColumnName)
            End Set
        End Property

        Public Property V19_c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V19_c1Column), Me.dt750_085.V19_c1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V19_c1Column), value, Me.dt750_085.V19_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V19_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V19_c1Column), Me.dt750_085.V19_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V19_c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V19_c2Column), Me.dt750_085.V19_c2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V19_c2Column), value, Me.dt750_085.V19_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V19_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V19_c2Column), Me.dt750_085.V19_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V19_c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V19_c3Column), Me.dt750_085.V19_c3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V19_c3Column), value, Me.dt750_085.V19_c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V19_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V19_c3Column), Me.dt750_085.V19_c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V20() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V20Column), Me.dt750_085.V20Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V20Column), value, Me.dt750_085.V20Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V20(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V20Column), Me.dt750_085.V20Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V21() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V21Column), Me.dt750_085.V21Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V21Column), value, Me.dt750_085.V21Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V21(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V21Column), Me.dt750_085.V21Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V23c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V23c1Column), Me.dt750_085.V23c1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V23c1Column), value, Me.dt750_085.V23c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V23c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V23c1Column), Me.dt750_085.V23c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V23c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V23c2Column), Me.dt750_085.V23c2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V23c2Column), value, Me.dt750_085.V23c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V23c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V23c2Column), Me.dt750_085.V23c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V24c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V24c1Column), Me.dt750_085.V24c1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V24c1Column), value, Me.dt750_085.V24c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V24c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V24c1Column), Me.dt750_085.V24c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V24c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V24c2Column), Me.dt750_085.V24c2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V24c2Column), value, Me.dt750_085.V24c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V24c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V24c2Column), Me.dt750_085.V24c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V25c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V25c1Column), Me.dt750_085.V25c1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V25c1Column), value, Me.dt750_085.V25c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V25c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V25c1Column), Me.dt750_085.V25c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V25c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V25c2Column), Me.dt750_085.V25c2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V25c2Column), value, Me.dt750_085.V25c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V25c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V25c2Column), Me.dt750_085.V25c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V26_CodFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V26_CodFisColumn), Me.dt750_085.V26_CodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V26_CodFisColumn), value, Me.dt750_085.V26_CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property V26_Denom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V26_DenomColumn), Me.dt750_085.V26_DenomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V26_DenomColumn), value, Me.dt750_085.V26_DenomColumn.ColumnName)
            End Set
        End Property

        Public Property V27_Codif() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V27_CodifColumn), Me.dt750_085.V27_CodifColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V27_CodifColumn), value, Me.dt750_085.V27_CodifColumn.ColumnName)
            End Set
        End Property

        Public Property V27_Descr() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V27_DescrColumn), Me.dt750_085.V27_DescrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V27_DescrColumn), value, Me.dt750_085.V27_DescrColumn.ColumnName)
            End Set
        End Property

        Public Property V27_Mod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V27_ModColumn), Me.dt750_085.V27_ModColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V27_ModColumn), value, Me.dt750_085.V27_ModColumn.ColumnName)
            End Set
        End Property

        Public Property V27_Anno() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V27_AnnoColumn), Me.dt750_085.V27_AnnoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V27_AnnoColumn), value, Me.dt750_085.V27_AnnoColumn.ColumnName)
            End Set
        End Property

        Public Property V27_Data() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V27_DataColumn), Me.dt750_085.V27_DataColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V27_DataColumn), value, Me.dt750_085.V27_DataColumn.ColumnName)
            End Set
        End Property

        Public Property V28() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_085.V28Column), Me.dt750_085.V28Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V28Column), value, Me.dt750_085.V28Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_085.V28Column), Me.dt750_085.V28Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V29c2() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_085.V29c2Column), Me.dt750_085.V29c2Column.ColumnName)
            End Get
            Set
                If ("0|1|2|3".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V29c2 della tabella 750_085", value.ToString))
                    Exit Property
                End If

                MyBase.SetField(Me(Me.dt750_085.V29c2Column), value, Me.dt750_085.V29c2Column.ColumnName)
            End Set
        End Property

        Public Property V29c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V29c3Column), Me.dt750_085.V29c3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V29c3Column), value, Me.dt750_085.V29c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V29c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V29c3Column), Me.dt750_085.V29c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V30c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V30c3Column), Me.dt750_085.V30c3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V30c3Column), value, Me.dt750_085.V30c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V30c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V30c3Column), Me.dt750_085.V30c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property V31c1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_085.V31c1Column), Me.dt750_085.V31c1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V31c1Column), value, Me.dt750_085.V31c1Column.ColumnName)
            End Set
        End Property

        Public Property V31c2() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_085.V31c2Column), Me.dt750_085.V31c2Column.ColumnName)
            End Get
            Set
                If ("0|1|2".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V31c2 della tabella 750_085", value.ToString))
                    Exit Property
                End If

                MyBase.SetField(Me(Me.dt750_085.V31c2Column), value, Me.dt750_085.V31c2Column.ColumnName)
            End Set
        End Property

        Public Property V31c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V31c3Column), Me.dt750_085.V31c3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_085.V31c3Column), value, Me.dt750_085.V31c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property V31c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_085.V31c3Column), Me.dt750_085.V31c3Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_085
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_085Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property V32c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V32c1Column), dt750_085.V32c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V32c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V32c1Column.ColumnName)
                Me(Me.dt750_085.V32c1Column) = objVariant
            End Set
        End Property
        
        Public Property V32c2() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_085.V32c2Column), dt750_085.V32c2Column.ColumnName)
            End Get
            Set
                If Not ("0|1|2".Contains(value.ToString())) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V32c2 della tabella 750_085", value.ToString()), MsgBoxStyle.OkOnly)
                Else
                    Dim objVariant As Object
                    objVariant = Me(Me.dt750_085.V32c2Column)
                    Me.SetField(Of Short)(objVariant, value, dt750_085.V32c2Column.ColumnName)
                    Me(Me.dt750_085.V32c2Column) = objVariant
                End If
            End Set
        End Property
        
        Public ReadOnly Property V32c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V32c3Column), dt750_085.V32c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V32c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V32c3Column), dt750_085.V32c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V32c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V32c3Column.ColumnName)
                Me(Me.dt750_085.V32c3Column) = objVariant
            End Set
        End Property
        
        Public Property V33c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V33c1Column), dt750_085.V33c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V33c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V33c1Column.ColumnName)
                Me(Me.dt750_085.V33c1Column) = objVariant
            End Set
        End Property
        
        Public Property V33c2() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_085.V33c2Column), dt750_085.V33c2Column.ColumnName)
            End Get
            Set
                If Not ("0|1|2".Contains(value.ToString())) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V33c2 della tabella 750_085", value.ToString()), MsgBoxStyle.OkOnly)
                Else
                    Dim objVariant As Object
                    objVariant = Me(Me.dt750_085.V33c2Column)
                    Me.SetField(Of Short)(objVariant, value, dt750_085.V33c2Column.ColumnName)
                    Me(Me.dt750_085.V33c2Column) = objVariant
                End If
            End Set
        End Property
        
        Public ReadOnly Property V33c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V33c3Column), dt750_085.V33c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V33c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V33c3Column), dt750_085.V33c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V33c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V33c3Column.ColumnName)
                Me(Me.dt750_085.V33c3Column) = objVariant
            End Set
        End Property
        
        Public Property V34c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V34c1Column), dt750_085.V34c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V34c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V34c1Column.ColumnName)
                Me(Me.dt750_085.V34c1Column) = objVariant
            End Set
        End Property
        
        Public Property V34c2() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_085.V34c2Column), dt750_085.V34c2Column.ColumnName)
            End Get
            Set
                If Not ("0|1|2".Contains(value.ToString())) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna V34c2 della tabella 750_085", value.ToString()), MsgBoxStyle.OkOnly)
                Else
                    Dim objVariant As Object
                    objVariant = Me(Me.dt750_085.V34c2Column)
                    Me.SetField(Of Short)(objVariant, value, dt750_085.V34c2Column.ColumnName)
                    Me(Me.dt750_085.V34c2Column) = objVariant
                End If
            End Set
        End Property
        
        Public ReadOnly Property V34c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V34c3Column), dt750_085.V34c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V34c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V34c3Column), dt750_085.V34c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V34c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V34c3Column.ColumnName)
                Me(Me.dt750_085.V34c3Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V35c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V35c2Column), dt750_085.V35c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V35c2() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V35c2Column), dt750_085.V35c2Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V35c2Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V35c2Column.ColumnName)
                Me(Me.dt750_085.V35c2Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V35c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V35c3Column), dt750_085.V35c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V35c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V35c3Column), dt750_085.V35c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V35c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V35c3Column.ColumnName)
                Me(Me.dt750_085.V35c3Column) = objVariant
            End Set
        End Property
        
        Public Property V36c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V36c1Column), dt750_085.V36c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V36c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V36c1Column.ColumnName)
                Me(Me.dt750_085.V36c1Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V36c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V36c2Column), dt750_085.V36c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V36c2() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V36c2Column), dt750_085.V36c2Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V36c2Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V36c2Column.ColumnName)
                Me(Me.dt750_085.V36c2Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V36c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V36c3Column), dt750_085.V36c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V36c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V36c3Column), dt750_085.V36c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V36c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V36c3Column.ColumnName)
                Me(Me.dt750_085.V36c3Column) = objVariant
            End Set
        End Property
        
        Public Property V37c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V37c1Column), dt750_085.V37c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V37c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V37c1Column.ColumnName)
                Me(Me.dt750_085.V37c1Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V37c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V37c2Column), dt750_085.V37c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V37c2() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V37c2Column), dt750_085.V37c2Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V37c2Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V37c2Column.ColumnName)
                Me(Me.dt750_085.V37c2Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V37c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V37c3Column), dt750_085.V37c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V37c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V37c3Column), dt750_085.V37c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V37c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V37c3Column.ColumnName)
                Me(Me.dt750_085.V37c3Column) = objVariant
            End Set
        End Property
        
        Public Property V38c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V38c1Column), dt750_085.V38c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V38c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V38c1Column.ColumnName)
                Me(Me.dt750_085.V38c1Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V38c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V38c2Column), dt750_085.V38c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V38c2() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V38c2Column), dt750_085.V38c2Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V38c2Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V38c2Column.ColumnName)
                Me(Me.dt750_085.V38c2Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V38c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V38c3Column), dt750_085.V38c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V38c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V38c3Column), dt750_085.V38c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V38c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V38c3Column.ColumnName)
                Me(Me.dt750_085.V38c3Column) = objVariant
            End Set
        End Property
        
        Public Property V39c1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_085.V39c1Column), dt750_085.V39c1Column.ColumnName)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V39c1Column)
                Me.SetField(Of String)(objVariant, value, dt750_085.V39c1Column.ColumnName)
                Me(Me.dt750_085.V39c1Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V39c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V39c2Column), dt750_085.V39c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V39c2() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V39c2Column), dt750_085.V39c2Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V39c2Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V39c2Column.ColumnName)
                Me(Me.dt750_085.V39c2Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V39c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V39c3Column), dt750_085.V39c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V39c3() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V39c3Column), dt750_085.V39c3Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V39c3Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V39c3Column.ColumnName)
                Me(Me.dt750_085.V39c3Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V40(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V40Column), dt750_085.V40Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V40() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V40Column), dt750_085.V40Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V40Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V40Column.ColumnName)
                Me(Me.dt750_085.V40Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V41(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V41Column), dt750_085.V41Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V41() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V41Column), dt750_085.V41Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V41Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V41Column.ColumnName)
                Me(Me.dt750_085.V41Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V42(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V42Column), dt750_085.V42Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V42() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V42Column), dt750_085.V42Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V42Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V42Column.ColumnName)
                Me(Me.dt750_085.V42Column) = objVariant
            End Set
        End Property
        
        Public ReadOnly Property V43(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V43Column), dt750_085.V43Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property V43() As Long
            Get
                Return Me.GetFieldLong(Me(Me.dt750_085.V43Column), dt750_085.V43Column.ColumnName, False)
            End Get
            Set
                Dim objVariant As Object
                objVariant = Me(Me.dt750_085.V43Column)
                Me.SetField(Of Long)(objVariant, value, dt750_085.V43Column.ColumnName)
                Me(Me.dt750_085.V43Column) = objVariant
            End Set
        End Property
        
    End Class
    
End Class
