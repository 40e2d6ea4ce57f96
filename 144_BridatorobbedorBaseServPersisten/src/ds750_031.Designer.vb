Option Strict Off
Option Explicit On

<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class ds750_031
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Private dt750_031 As _750_031DataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
    End Sub
    
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_031")) Is Nothing) Then
                MyBase.Tables.Add(New _750_031DataTable(ds.Tables("750_031")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            MyBase.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        MyBase.GetSerializationData(info, context)
    End Sub
    
    Friend Sub InitVars()
        Me.dt750_031 = CType(MyBase.Tables("750_031"),_750_031DataTable)
        If (Not (Me.dt750_031) Is Nothing) Then
            Me.dt750_031.InitVars
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "ds750_031"
        Me.EnforceConstraints = true
        Me.dt750_031 = New _750_031DataTable
        MyBase.Tables.Add(Me.dt750_031)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim obj As System.Data.DataTable
        For Each obj In MyBase.Tables
            If System.Object.Equals(obj.GetType, objtype) Then
                Return CType(obj,Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    
    Public ReadOnly Property _750_031() As _750_031DataTable
        Get
            Return Me.dt750_031
        End Get
    End Property
    
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_031 = CType(MyBase.Clone,ds750_031)
        cln.InitVars
        Return cln
    End Function
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_031DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Private dcFLAG As System.Data.DataColumn
        
        Private dcDatVar As System.Data.DataColumn
        
        Private dcOraVar As System.Data.DataColumn
        
        Private dcFlagEdit As System.Data.DataColumn
        
        Private dcChiavePadre As System.Data.DataColumn
        
        Private dcChiaveCustom As System.Data.DataColumn
        
        Private dcCalc_EC As System.Data.DataColumn
        
        Private dcAffranca As System.Data.DataColumn
        
        Private dcEC1_EccPreg As System.Data.DataColumn
        
        Private dcEC1_Dec As System.Data.DataColumn
        
        Private dcEC1_ValCiv As System.Data.DataColumn
        
        Private dcEC1_ValFis As System.Data.DataColumn
        
        Private dcEC1_EccResidua As System.Data.DataColumn
        
        Private dcEC2_EccPreg As System.Data.DataColumn
        
        Private dcEC2_Dec As System.Data.DataColumn
        
        Private dcEC2_ValCiv As System.Data.DataColumn
        
        Private dcEC2_ValFis As System.Data.DataColumn
        
        Private dcEC2_EccResidua As System.Data.DataColumn
        
        Private dcEC3_EccPreg As System.Data.DataColumn
        
        Private dcEC3_Dec As System.Data.DataColumn
        
        Private dcEC3_ValCiv As System.Data.DataColumn
        
        Private dcEC3_ValFis As System.Data.DataColumn
        
        Private dcEC3_EccResidua As System.Data.DataColumn
        
        Private dcEC4_EccPreg As System.Data.DataColumn
        
        Private dcEC4_Dec As System.Data.DataColumn
        
        Private dcEC4_ValCiv As System.Data.DataColumn
        
        Private dcEC4_ValFis As System.Data.DataColumn
        
        Private dcEC4_EccResidua As System.Data.DataColumn
        
        Private dcEC5_EccPreg As System.Data.DataColumn
        
        Private dcEC5_Dec As System.Data.DataColumn
        
        Private dcEC5_ValCiv As System.Data.DataColumn
        
        Private dcEC5_ValFis As System.Data.DataColumn
        
        Private dcEC5_EccResidua As System.Data.DataColumn
        
        Private dcEC6_EccPreg As System.Data.DataColumn
        
        Private dcEC6_Dec As System.Data.DataColumn
        
        Private dcEC6_ValCiv As System.Data.DataColumn
        
        Private dcEC6_ValFis As System.Data.DataColumn
        
        Private dcEC6_EccResidua As System.Data.DataColumn
        
        Private dcEC7_EccPreg As System.Data.DataColumn
        
        Private dcEC7_Dec As System.Data.DataColumn
        
        Private dcEC7_ValCiv As System.Data.DataColumn
        
        Private dcEC7_ValFis As System.Data.DataColumn
        
        Private dcEC7_EccResidua As System.Data.DataColumn
        
        Private dcEC8_EccPreg As System.Data.DataColumn
        
        Private dcEC8_Dec As System.Data.DataColumn
        
        Private dcEC8_ValCiv As System.Data.DataColumn
        
        Private dcEC8_ValFis As System.Data.DataColumn
        
        Private dcEC8_EccResidua As System.Data.DataColumn
        
        Private dcEC9_EccPreg As System.Data.DataColumn
        
        Private dcEC9_Dec As System.Data.DataColumn
        
        Private dcEC9_ValCiv As System.Data.DataColumn
        
        Private dcEC9_ValFis As System.Data.DataColumn
        
        Private dcEC9_EccResidua As System.Data.DataColumn
        
        Private dcEC10_EccPreg As System.Data.DataColumn
        
        Private dcEC10_Dec As System.Data.DataColumn
        
        Private dcEC10_ValCiv As System.Data.DataColumn
        
        Private dcEC10_ValFis As System.Data.DataColumn
        
        Private dcEC10_EccResidua As System.Data.DataColumn
        
        Private dcEC11_EccPreg As System.Data.DataColumn
        
        Private dcEC11_Dec As System.Data.DataColumn
        
        Private dcEC11_ValCiv As System.Data.DataColumn
        
        Private dcEC11_ValFis As System.Data.DataColumn
        
        Private dcEC11_EccResidua As System.Data.DataColumn
        
        Private dcEC12_EccPreg As System.Data.DataColumn
        
        Private dcEC12_Dec As System.Data.DataColumn
        
        Private dcEC12_ValCiv As System.Data.DataColumn
        
        Private dcEC12_ValFis As System.Data.DataColumn
        
        Private dcEC12_EccResidua As System.Data.DataColumn
        
        Private dcEC13_EccPreg As System.Data.DataColumn
        
        Private dcEC13_Dec As System.Data.DataColumn
        
        Private dcEC13_ValCiv As System.Data.DataColumn
        
        Private dcEC13_ValFis As System.Data.DataColumn
        
        Private dcEC13_EccResidua As System.Data.DataColumn
        
        Private dcEC14_EccPreg As System.Data.DataColumn
        
        Private dcEC14_Dec As System.Data.DataColumn
        
        Private dcEC14_ValCiv As System.Data.DataColumn
        
        Private dcEC14_ValFis As System.Data.DataColumn
        
        Private dcEC14_EccResidua As System.Data.DataColumn
        
        Private dcEC15_EccPreg As System.Data.DataColumn
        
        Private dcEC15_Dec As System.Data.DataColumn
        
        Private dcEC15_ValCiv As System.Data.DataColumn
        
        Private dcEC15_ValFis As System.Data.DataColumn
        
        Private dcEC15_EccResidua As System.Data.DataColumn
        
        Private dcEC16_EccPreg As System.Data.DataColumn
        
        Private dcEC16_Dec As System.Data.DataColumn
        
        Private dcEC16_ValCiv As System.Data.DataColumn
        
        Private dcEC16_ValFis As System.Data.DataColumn
        
        Private dcEC16_EccResidua As System.Data.DataColumn
        
        Private dcEC17_EccPreg As System.Data.DataColumn
        
        Private dcEC17_Dec As System.Data.DataColumn
        
        Private dcEC17_ValCiv As System.Data.DataColumn
        
        Private dcEC17_ValFis As System.Data.DataColumn
        
        Private dcEC17_EccResidua As System.Data.DataColumn
        
        Private dcEC18_EccPreg As System.Data.DataColumn
        
        Private dcEC18_Dec As System.Data.DataColumn
        
        Private dcEC18_ValCiv As System.Data.DataColumn
        
        Private dcEC18_ValFis As System.Data.DataColumn
        
        Private dcEC18_EccResidua As System.Data.DataColumn
        
        Private dcEC19_EccPreg As System.Data.DataColumn
        
        Private dcEC19_Dec As System.Data.DataColumn
        
        Private dcEC19_ValCiv As System.Data.DataColumn
        
        Private dcEC19_ValFis As System.Data.DataColumn
        
        Private dcEC19_EccResidua As System.Data.DataColumn
        
        Private dcTipoInsSezI As System.Data.DataColumn
        
        Private dcEC1_Bar As System.Data.DataColumn
        
        Private dcEC2_Bar As System.Data.DataColumn
        
        Private dcEC3_Bar As System.Data.DataColumn
        
        Private dcEC4_Bar As System.Data.DataColumn
        
        Private dcEC5_Bar As System.Data.DataColumn
        
        Private dcEC6_Bar As System.Data.DataColumn
        
        Private dcEC4_EccResMarchi As System.Data.DataColumn
        
        Private dcEC6_EccResMarchi As System.Data.DataColumn
        
        Private dcEC8_Man As System.Data.DataColumn
        
        Private dcEC9_Man As System.Data.DataColumn
        
        Private dcEC10_Man As System.Data.DataColumn
        
        Private dcEC11_Man As System.Data.DataColumn
        
        Private dcEC8_Bar As System.Data.DataColumn
        
        Private dcEC9_Bar As System.Data.DataColumn
        
        Private dcEC10_Bar As System.Data.DataColumn
        
        Private dcEC11_Bar As System.Data.DataColumn
        
        Private dcEC13_Man As System.Data.DataColumn
        
        Private dcEC14_Man As System.Data.DataColumn
        
        Private dcEC15_Man As System.Data.DataColumn
        
        Private dcEC16_Man As System.Data.DataColumn
        
        Private dcEC17_Man As System.Data.DataColumn
        
        Private dcEC18_Man As System.Data.DataColumn
        
        Private dcEC13_Bar As System.Data.DataColumn
        
        Private dcEC14_Bar As System.Data.DataColumn
        
        Private dcEC15_Bar As System.Data.DataColumn
        
        Private dcEC16_Bar As System.Data.DataColumn
        
        Private dcEC17_Bar As System.Data.DataColumn
        
        Private dcEC18_Bar As System.Data.DataColumn
        
        Private dcImpoBeniCedDiCui As System.Data.DataColumn
        
        Private dcImpSostCorr As System.Data.DataColumn
        
        Private dcImpSostIres As System.Data.DataColumn
        
        Private dcDiCuiRidRate As System.Data.DataColumn
        
        Private dcForzaQuadro As System.Data.DataColumn
        
        Private dcSys_NumArc As System.Data.DataColumn
        
        Private dcSys_Identity As System.Data.DataColumn
        
        Private dcSys_NumDic As System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("750_031")
            Me.InitClass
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
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCalc_EC = MyBase.Columns("Calc_EC")
            Me.dcAffranca = MyBase.Columns("Affranca")
            Me.dcEC1_EccPreg = MyBase.Columns("EC1_EccPreg")
            Me.dcEC1_Dec = MyBase.Columns("EC1_Dec")
            Me.dcEC1_ValCiv = MyBase.Columns("EC1_ValCiv")
            Me.dcEC1_ValFis = MyBase.Columns("EC1_ValFis")
            Me.dcEC1_EccResidua = MyBase.Columns("EC1_EccResidua")
            Me.dcEC2_EccPreg = MyBase.Columns("EC2_EccPreg")
            Me.dcEC2_Dec = MyBase.Columns("EC2_Dec")
            Me.dcEC2_ValCiv = MyBase.Columns("EC2_ValCiv")
            Me.dcEC2_ValFis = MyBase.Columns("EC2_ValFis")
            Me.dcEC2_EccResidua = MyBase.Columns("EC2_EccResidua")
            Me.dcEC3_EccPreg = MyBase.Columns("EC3_EccPreg")
            Me.dcEC3_Dec = MyBase.Columns("EC3_Dec")
            Me.dcEC3_ValCiv = MyBase.Columns("EC3_ValCiv")
            Me.dcEC3_ValFis = MyBase.Columns("EC3_ValFis")
            Me.dcEC3_EccResidua = MyBase.Columns("EC3_EccResidua")
            Me.dcEC4_EccPreg = MyBase.Columns("EC4_EccPreg")
            Me.dcEC4_Dec = MyBase.Columns("EC4_Dec")
            Me.dcEC4_ValCiv = MyBase.Columns("EC4_ValCiv")
            Me.dcEC4_ValFis = MyBase.Columns("EC4_ValFis")
            Me.dcEC4_EccResidua = MyBase.Columns("EC4_EccResidua")
            Me.dcEC5_EccPreg = MyBase.Columns("EC5_EccPreg")
            Me.dcEC5_Dec = MyBase.Columns("EC5_Dec")
            Me.dcEC5_ValCiv = MyBase.Columns("EC5_ValCiv")
            Me.dcEC5_ValFis = MyBase.Columns("EC5_ValFis")
            Me.dcEC5_EccResidua = MyBase.Columns("EC5_EccResidua")
            Me.dcEC6_EccPreg = MyBase.Columns("EC6_EccPreg")
            Me.dcEC6_Dec = MyBase.Columns("EC6_Dec")
            Me.dcEC6_ValCiv = MyBase.Columns("EC6_ValCiv")
            Me.dcEC6_ValFis = MyBase.Columns("EC6_ValFis")
            Me.dcEC6_EccResidua = MyBase.Columns("EC6_EccResidua")
            Me.dcEC7_EccPreg = MyBase.Columns("EC7_EccPreg")
            Me.dcEC7_Dec = MyBase.Columns("EC7_Dec")
            Me.dcEC7_ValCiv = MyBase.Columns("EC7_ValCiv")
            Me.dcEC7_ValFis = MyBase.Columns("EC7_ValFis")
            Me.dcEC7_EccResidua = MyBase.Columns("EC7_EccResidua")
            Me.dcEC8_EccPreg = MyBase.Columns("EC8_EccPreg")
            Me.dcEC8_Dec = MyBase.Columns("EC8_Dec")
            Me.dcEC8_ValCiv = MyBase.Columns("EC8_ValCiv")
            Me.dcEC8_ValFis = MyBase.Columns("EC8_ValFis")
            Me.dcEC8_EccResidua = MyBase.Columns("EC8_EccResidua")
            Me.dcEC9_EccPreg = MyBase.Columns("EC9_EccPreg")
            Me.dcEC9_Dec = MyBase.Columns("EC9_Dec")
            Me.dcEC9_ValCiv = MyBase.Columns("EC9_ValCiv")
            Me.dcEC9_ValFis = MyBase.Columns("EC9_ValFis")
            Me.dcEC9_EccResidua = MyBase.Columns("EC9_EccResidua")
            Me.dcEC10_EccPreg = MyBase.Columns("EC10_EccPreg")
            Me.dcEC10_Dec = MyBase.Columns("EC10_Dec")
            Me.dcEC10_ValCiv = MyBase.Columns("EC10_ValCiv")
            Me.dcEC10_ValFis = MyBase.Columns("EC10_ValFis")
            Me.dcEC10_EccResidua = MyBase.Columns("EC10_EccResidua")
            Me.dcEC11_EccPreg = MyBase.Columns("EC11_EccPreg")
            Me.dcEC11_Dec = MyBase.Columns("EC11_Dec")
            Me.dcEC11_ValCiv = MyBase.Columns("EC11_ValCiv")
            Me.dcEC11_ValFis = MyBase.Columns("EC11_ValFis")
            Me.dcEC11_EccResidua = MyBase.Columns("EC11_EccResidua")
            Me.dcEC12_EccPreg = MyBase.Columns("EC12_EccPreg")
            Me.dcEC12_Dec = MyBase.Columns("EC12_Dec")
            Me.dcEC12_ValCiv = MyBase.Columns("EC12_ValCiv")
            Me.dcEC12_ValFis = MyBase.Columns("EC12_ValFis")
            Me.dcEC12_EccResidua = MyBase.Columns("EC12_EccResidua")
            Me.dcEC13_EccPreg = MyBase.Columns("EC13_EccPreg")
            Me.dcEC13_Dec = MyBase.Columns("EC13_Dec")
            Me.dcEC13_ValCiv = MyBase.Columns("EC13_ValCiv")
            Me.dcEC13_ValFis = MyBase.Columns("EC13_ValFis")
            Me.dcEC13_EccResidua = MyBase.Columns("EC13_EccResidua")
            Me.dcEC14_EccPreg = MyBase.Columns("EC14_EccPreg")
            Me.dcEC14_Dec = MyBase.Columns("EC14_Dec")
            Me.dcEC14_ValCiv = MyBase.Columns("EC14_ValCiv")
            Me.dcEC14_ValFis = MyBase.Columns("EC14_ValFis")
            Me.dcEC14_EccResidua = MyBase.Columns("EC14_EccResidua")
            Me.dcEC15_EccPreg = MyBase.Columns("EC15_EccPreg")
            Me.dcEC15_Dec = MyBase.Columns("EC15_Dec")
            Me.dcEC15_ValCiv = MyBase.Columns("EC15_ValCiv")
            Me.dcEC15_ValFis = MyBase.Columns("EC15_ValFis")
            Me.dcEC15_EccResidua = MyBase.Columns("EC15_EccResidua")
            Me.dcEC16_EccPreg = MyBase.Columns("EC16_EccPreg")
            Me.dcEC16_Dec = MyBase.Columns("EC16_Dec")
            Me.dcEC16_ValCiv = MyBase.Columns("EC16_ValCiv")
            Me.dcEC16_ValFis = MyBase.Columns("EC16_ValFis")
            Me.dcEC16_EccResidua = MyBase.Columns("EC16_EccResidua")
            Me.dcEC17_EccPreg = MyBase.Columns("EC17_EccPreg")
            Me.dcEC17_Dec = MyBase.Columns("EC17_Dec")
            Me.dcEC17_ValCiv = MyBase.Columns("EC17_ValCiv")
            Me.dcEC17_ValFis = MyBase.Columns("EC17_ValFis")
            Me.dcEC17_EccResidua = MyBase.Columns("EC17_EccResidua")
            Me.dcEC18_EccPreg = MyBase.Columns("EC18_EccPreg")
            Me.dcEC18_Dec = MyBase.Columns("EC18_Dec")
            Me.dcEC18_ValCiv = MyBase.Columns("EC18_ValCiv")
            Me.dcEC18_ValFis = MyBase.Columns("EC18_ValFis")
            Me.dcEC18_EccResidua = MyBase.Columns("EC18_EccResidua")
            Me.dcEC19_EccPreg = MyBase.Columns("EC19_EccPreg")
            Me.dcEC19_Dec = MyBase.Columns("EC19_Dec")
            Me.dcEC19_ValCiv = MyBase.Columns("EC19_ValCiv")
            Me.dcEC19_ValFis = MyBase.Columns("EC19_ValFis")
            Me.dcEC19_EccResidua = MyBase.Columns("EC19_EccResidua")
            Me.dcTipoInsSezI = MyBase.Columns("TipoInsSezI")
            Me.dcEC1_Bar = MyBase.Columns("EC1_Bar")
            Me.dcEC2_Bar = MyBase.Columns("EC2_Bar")
            Me.dcEC3_Bar = MyBase.Columns("EC3_Bar")
            Me.dcEC4_Bar = MyBase.Columns("EC4_Bar")
            Me.dcEC5_Bar = MyBase.Columns("EC5_Bar")
            Me.dcEC6_Bar = MyBase.Columns("EC6_Bar")
            Me.dcEC4_EccResMarchi = MyBase.Columns("EC4_EccResMarchi")
            Me.dcEC6_EccResMarchi = MyBase.Columns("EC6_EccResMarchi")
            Me.dcEC8_Man = MyBase.Columns("EC8_Man")
            Me.dcEC9_Man = MyBase.Columns("EC9_Man")
            Me.dcEC10_Man = MyBase.Columns("EC10_Man")
            Me.dcEC11_Man = MyBase.Columns("EC11_Man")
            Me.dcEC8_Bar = MyBase.Columns("EC8_Bar")
            Me.dcEC9_Bar = MyBase.Columns("EC9_Bar")
            Me.dcEC10_Bar = MyBase.Columns("EC10_Bar")
            Me.dcEC11_Bar = MyBase.Columns("EC11_Bar")
            Me.dcEC13_Man = MyBase.Columns("EC13_Man")
            Me.dcEC14_Man = MyBase.Columns("EC14_Man")
            Me.dcEC15_Man = MyBase.Columns("EC15_Man")
            Me.dcEC16_Man = MyBase.Columns("EC16_Man")
            Me.dcEC17_Man = MyBase.Columns("EC17_Man")
            Me.dcEC18_Man = MyBase.Columns("EC18_Man")
            Me.dcEC13_Bar = MyBase.Columns("EC13_Bar")
            Me.dcEC14_Bar = MyBase.Columns("EC14_Bar")
            Me.dcEC15_Bar = MyBase.Columns("EC15_Bar")
            Me.dcEC16_Bar = MyBase.Columns("EC16_Bar")
            Me.dcEC17_Bar = MyBase.Columns("EC17_Bar")
            Me.dcEC18_Bar = MyBase.Columns("EC18_Bar")
            Me.dcImpoBeniCedDiCui = MyBase.Columns("ImpoBeniCedDiCui")
            Me.dcImpSostCorr = MyBase.Columns("ImpSostCorr")
            Me.dcImpSostIres = MyBase.Columns("ImpSostIres")
            Me.dcDiCuiRidRate = MyBase.Columns("DiCuiRidRate")
            Me.dcForzaQuadro = MyBase.Columns("ForzaQuadro")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
    End Class
    
End Class
