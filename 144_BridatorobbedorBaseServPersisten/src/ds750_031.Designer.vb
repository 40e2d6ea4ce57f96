Option Explicit On
Option Strict Off
Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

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

Partial Public Class ds750_031
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_031DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Public ReadOnly Property EC4_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC4_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC4_DecColumn() As DataColumn
            Get
                Return Me.dcEC4_Dec
            End Get
        End Property

        Public ReadOnly Property EC4_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC4_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC4_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC4_ValFis
            End Get
        End Property

        Public ReadOnly Property EC4_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC4_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC5_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC5_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC5_DecColumn() As DataColumn
            Get
                Return Me.dcEC5_Dec
            End Get
        End Property

        Public ReadOnly Property EC5_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC5_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC5_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC5_ValFis
            End Get
        End Property

        Public ReadOnly Property EC5_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC5_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC6_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC6_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC6_DecColumn() As DataColumn
            Get
                Return Me.dcEC6_Dec
            End Get
        End Property

        Public ReadOnly Property EC6_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC6_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC6_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC6_ValFis
            End Get
        End Property

        Public ReadOnly Property EC6_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC6_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC7_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC7_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC7_DecColumn() As DataColumn
            Get
                Return Me.dcEC7_Dec
            End Get
        End Property

        Public ReadOnly Property EC7_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC7_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC7_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC7_ValFis
            End Get
        End Property

        Public ReadOnly Property EC7_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC7_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC8_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC8_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC8_DecColumn() As DataColumn
            Get
                Return Me.dcEC8_Dec
            End Get
        End Property

        Public ReadOnly Property EC8_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC8_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC8_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC8_ValFis
            End Get
        End Property

        Public ReadOnly Property EC8_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC8_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC9_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC9_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC9_DecColumn() As DataColumn
            Get
                Return Me.dcEC9_Dec
            End Get
        End Property

        Public ReadOnly Property EC9_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC9_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC9_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC9_ValFis
            End Get
        End Property

        Public ReadOnly Property EC9_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC9_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC10_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC10_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC10_DecColumn() As DataColumn
            Get
                Return Me.dcEC10_Dec
            End Get
        End Property

        Public ReadOnly Property EC10_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC10_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC10_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC10_ValFis
            End Get
        End Property

        Public ReadOnly Property EC10_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC10_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC11_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC11_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC11_DecColumn() As DataColumn
            Get
                Return Me.dcEC11_Dec
            End Get
        End Property

        Public ReadOnly Property EC11_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC11_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC11_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC11_ValFis
            End Get
        End Property

        Public ReadOnly Property EC11_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC11_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC12_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC12_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC12_DecColumn() As DataColumn
            Get
                Return Me.dcEC12_Dec
            End Get
        End Property

        Public ReadOnly Property EC12_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC12_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC12_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC12_ValFis
            End Get
        End Property

        Public ReadOnly Property EC12_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC12_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC13_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC13_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC13_DecColumn() As DataColumn
            Get
                Return Me.dcEC13_Dec
            End Get
        End Property

        Public ReadOnly Property EC13_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC13_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC13_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC13_ValFis
            End Get
        End Property

        Public ReadOnly Property EC13_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC13_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC14_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC14_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC14_DecColumn() As DataColumn
            Get
                Return Me.dcEC14_Dec
            End Get
        End Property

        Public ReadOnly Property EC14_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC14_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC14_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC14_ValFis
            End Get
        End Property

        Public ReadOnly Property EC14_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC14_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC15_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC15_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC15_DecColumn() As DataColumn
            Get
                Return Me.dcEC15_Dec
            End Get
        End Property

        Public ReadOnly Property EC15_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC15_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC15_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC15_ValFis
            End Get
        End Property

        Public ReadOnly Property EC15_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC15_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC16_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC16_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC16_DecColumn() As DataColumn
            Get
                Return Me.dcEC16_Dec
            End Get
        End Property

        Public ReadOnly Property EC16_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC16_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC16_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC16_ValFis
            End Get
        End Property

        Public ReadOnly Property EC16_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC16_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC17_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC17_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC17_DecColumn() As DataColumn
            Get
                Return Me.dcEC17_Dec
            End Get
        End Property

        Public ReadOnly Property EC17_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC17_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC17_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC17_ValFis
            End Get
        End Property

        Public ReadOnly Property EC17_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC17_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC18_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC18_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC18_DecColumn() As DataColumn
            Get
                Return Me.dcEC18_Dec
            End Get
        End Property

        Public ReadOnly Property EC18_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC18_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC18_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC18_ValFis
            End Get
        End Property

        Public ReadOnly Property EC18_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC18_EccResidua
            End Get
        End Property

        Public ReadOnly Property EC19_EccPregColumn() As DataColumn
            Get
                Return Me.dcEC19_EccPreg
            End Get
        End Property

        Public ReadOnly Property EC19_DecColumn() As DataColumn
            Get
                Return Me.dcEC19_Dec
            End Get
        End Property

        Public ReadOnly Property EC19_ValCivColumn() As DataColumn
            Get
                Return Me.dcEC19_ValCiv
            End Get
        End Property

        Public ReadOnly Property EC19_ValFisColumn() As DataColumn
            Get
                Return Me.dcEC19_ValFis
            End Get
        End Property

        Public ReadOnly Property EC19_EccResiduaColumn() As DataColumn
            Get
                Return Me.dcEC19_EccResidua
            End Get
        End Property

        Public ReadOnly Property TipoInsSezIColumn() As DataColumn
            Get
                Return Me.dcTipoInsSezI
            End Get
        End Property

        Public ReadOnly Property EC1_BarColumn() As DataColumn
            Get
                Return Me.dcEC1_Bar
            End Get
        End Property

        Public ReadOnly Property EC2_BarColumn() As DataColumn
            Get
                Return Me.dcEC2_Bar
            End Get
        End Property

        Public ReadOnly Property EC3_BarColumn() As DataColumn
            Get
                Return Me.dcEC3_Bar
            End Get
        End Property

        Public ReadOnly Property EC4_BarColumn() As DataColumn
            Get
                Return Me.dcEC4_Bar
            End Get
        End Property

        Public ReadOnly Property EC5_BarColumn() As DataColumn
            Get
                Return Me.dcEC5_Bar
            End Get
        End Property

        Public ReadOnly Property EC6_BarColumn() As DataColumn
            Get
                Return Me.dcEC6_Bar
            End Get
        End Property

        Public ReadOnly Property EC4_EccResMarchiColumn() As DataColumn
            Get
                Return Me.dcEC4_EccResMarchi
            End Get
        End Property

        Public ReadOnly Property EC6_EccResMarchiColumn() As DataColumn
            Get
                Return Me.dcEC6_EccResMarchi
            End Get
        End Property

        Public ReadOnly Property EC8_ManColumn() As DataColumn
            Get
                Return Me.dcEC8_Man
            End Get
        End Property

        Public ReadOnly Property EC9_ManColumn() As DataColumn
            Get
                Return Me.dcEC9_Man
            End Get
        End Property

        Public ReadOnly Property EC10_ManColumn() As DataColumn
            Get
                Return Me.dcEC10_Man
            End Get
        End Property

        Public ReadOnly Property EC11_ManColumn() As DataColumn
            Get
                Return Me.dcEC11_Man
            End Get
        End Property

        Public ReadOnly Property EC8_BarColumn() As DataColumn
            Get
                Return Me.dcEC8_Bar
            End Get
        End Property

        Public ReadOnly Property EC9_BarColumn() As DataColumn
            Get
                Return Me.dcEC9_Bar
            End Get
        End Property

        Public ReadOnly Property EC10_BarColumn() As DataColumn
            Get
                Return Me.dcEC10_Bar
            End Get
        End Property

        Public ReadOnly Property EC11_BarColumn() As DataColumn
            Get
                Return Me.dcEC11_Bar
            End Get
        End Property

        Public ReadOnly Property EC13_ManColumn() As DataColumn
            Get
                Return Me.dcEC13_Man
            End Get
        End Property

        Public ReadOnly Property EC14_ManColumn() As DataColumn
            Get
                Return Me.dcEC14_Man
            End Get
        End Property

        Public ReadOnly Property EC15_ManColumn() As DataColumn
            Get
                Return Me.dcEC15_Man
            End Get
        End Property

        Public ReadOnly Property EC16_ManColumn() As DataColumn
            Get
                Return Me.dcEC16_Man
            End Get
        End Property

        Public ReadOnly Property EC17_ManColumn() As DataColumn
            Get
                Return Me.dcEC17_Man
            End Get
        End Property

        Public ReadOnly Property EC18_ManColumn() As DataColumn
            Get
                Return Me.dcEC18_Man
            End Get
        End Property

        Public ReadOnly Property EC13_BarColumn() As DataColumn
            Get
                Return Me.dcEC13_Bar
            End Get
        End Property

        Public ReadOnly Property EC14_BarColumn() As DataColumn
            Get
                Return Me.dcEC14_Bar
            End Get
        End Property

        Public ReadOnly Property EC15_BarColumn() As DataColumn
            Get
                Return Me.dcEC15_Bar
            End Get
        End Property

        Public ReadOnly Property EC16_BarColumn() As DataColumn
            Get
                Return Me.dcEC16_Bar
            End Get
        End Property

        Public ReadOnly Property EC17_BarColumn() As DataColumn
            Get
                Return Me.dcEC17_Bar
            End Get
        End Property

        Public ReadOnly Property EC18_BarColumn() As DataColumn
            Get
                Return Me.dcEC18_Bar
            End Get
        End Property

        Public ReadOnly Property ImpoBeniCedDiCuiColumn() As DataColumn
            Get
                Return Me.dcImpoBeniCedDiCui
            End Get
        End Property

        Public ReadOnly Property ImpSostCorrColumn() As DataColumn
            Get
                Return Me.dcImpSostCorr
            End Get
        End Property

        Public ReadOnly Property ImpSostIresColumn() As DataColumn
            Get
                Return Me.dcImpSostIres
            End Get
        End Property

        Public ReadOnly Property DiCuiRidRateColumn() As DataColumn
            Get
                Return Me.dcDiCuiRidRate
            End Get
        End Property

        Public ReadOnly Property ForzaQuadroColumn() As DataColumn
            Get
                Return Me.dcForzaQuadro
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

        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_031Row
            Get
                Return CType(Me.Rows(index), _750_031Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            Dim myDT As _750_031DataTable
            myDT = CType(MyBase.Clone(), _750_031DataTable)
            myDT.InitVars()

            Return myDT
        End Function

        Public Function New_750_031Row() As _750_031Row
            Return CType(Me.NewRow(), _750_031Row)
        End Function

        Public Sub Remove_750_031Row(ByVal row As _750_031Row)
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_031Row(ByVal row As _750_031Row)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_031Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_031Row)
        End Function

        ''' <summary>
        ''' Cerca una riga per la chiave primaria
        ''' </summary>
        ''' <param name="ChiavePadre">PrimaryKey della tabella 750_031</param>
        ''' <param name="ChiaveCustom">PrimaryKey della tabella 750_031</param>
        ''' <param name="Sys_NumArc">PrimaryKey della tabella 750_031</param>
        ''' <returns>Oggetto riga</returns>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_031Row
            Return Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc})
        End Function

    End Class


    <DebuggerStepThrough()> _
    Partial Public Class _750_031Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_031 As _750_031DataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_031 = CType(Me.Table, _750_031DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                Dim col As DataColumn = Me.dt750_031.FLAGColumn
                Dim value As Object = Me.Item(col)
                Dim result As String = Me.GetFieldString(value, Me.dt750_031.FLAGColumn.ColumnName)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_031.FLAGColumn
                Dim objValue As Object = Me.Item(col)
                Me.SetField(objValue, Value, Me.dt750_031.FLAGColumn.ColumnName)
                Me.Item(col) = objValue
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Dim col As DataColumn = Me.dt750_031.DatVarColumn
                Dim value As Object = Me.Item(col)
                Dim result As String = Me.GetFieldString(value, Me.dt750_031.DatVarColumn.ColumnName)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_031.DatVarColumn
                Dim objValue As Object = Me.Item(col)
                Me.SetField(objValue, Value, Me.dt750_031.DatVarColumn.ColumnName)
                Me.Item(col) = objValue
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Dim col As DataColumn = Me.dt750_031.OraVarColumn
                Dim value As Object = Me.Item(col)
                Dim result As String = Me.GetFieldString(value, Me.dt750_031.OraVarColumn.ColumnName)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_031.OraVarColumn
                Dim objValue As Object = Me.Item(col)
                Me.SetField(objValue, Value, Me.dt750_031.OraVarColumn.ColumnName)
                Me.Item(col) = objValue
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Dim col As DataColumn = Me.dt750_031.FlagEditColumn
                Dim value As Object = Me.Item(col)
                Dim result As String = Me.GetFieldString(value, Me.dt750_031.FlagEditColumn.ColumnName)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_031.FlagEditColumn
                Dim objValue As Object = Me.Item(col)
                Me.SetField(objValue, Value, Me.dt750_031.FlagEditColumn.ColumnName)
                Me.Item(col) = objValue
            End Set
        End Property

        Public Property ChiavePadre() As String
            Get
                Dim col As DataColumn = Me.dt750_031.ChiavePadreColumn
                Dim value As Object = Me.Item(col)
                Dim result As String = Me.GetFieldString(value, Me.dt750_031.ChiavePadreColumn.ColumnName)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_031.ChiavePadreColumn
                Dim objValue As Object = Me.Item(col)
                Me.SetField(objValue, Value, Me.dt750_031.ChiavePadreColumn.ColumnName)
                Me.Item(col) = objValue
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Dim col As DataColumn = Me.dt750_031.ChiaveCustomColumn
                Dim value As Object = Me.Item(col)
                Dim result As String = Me.GetFieldString(value, Me.dt750_031.ChiaveCustomColumn.ColumnName)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_031.ChiaveCustomColumn
                Dim objValue As Object = Me.Item(col)
                Me.SetField(objValue, Value, Me.dt750_031.ChiaveCustomColumn.ColumnName)
                Me.Item(col) = objValue
            End Set
        End Property

        Public Property Calc_EC() As Short
            Get
                Dim col As DataColumn = Me.dt750_031.Calc_ECColumn
                Dim value As Object = Me.Item(col)
                Dim result As Short = Me.GetFieldShort(value, Me.dt750_031.Calc_ECColumn.ColumnName)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As Short)
                If Not ("0|1".Contains(Value.ToString())) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_EC della tabella 750_031", Value.ToString()))
                Else
                    Dim col As DataColumn = Me.dt750_031.Calc_ECColumn
                    Dim objValue As Object = Me.Item(col)
                    Me.SetField(objValue, Value, Me.dt750_031.Calc_ECColumn.ColumnName)
                    Me.Item(col) = objValue
                End If
            End Set
        End Property

        Public Property Affranca() As String
            Get
                Dim col As DataColumn = Me.dt750_031.AffrancaColumn
                Dim value As Object = Me.Item(col)
                Dim result As String = Me.GetFieldString(value, Me.dt750_031.AffrancaColumn.ColumnName)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_031.AffrancaColumn
                Dim objValue As Object = Me.Item(col)
                Me.SetField(objValue, Value, Me.dt750_031.AffrancaColumn.ColumnName)
                Me.Item(col) = objValue
            End Set
        End Property

        Public Property EC1_EccPreg() As Long
            Get
                Dim col As DataColumn = Me.dt750_031.EC1_EccPregColumn
                Dim value As Object = Me.Item(col)
                Dim result As Long = Me.GetFieldlong(value, Me.dt750_031.EC1_EccPregColumn.ColumnName, False)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As Long)
                Dim col As DataColumn = Me.dt750_031.EC1_EccPregColumn
                Dim objValue As Object = Me.Item(col)
                Me.SetField(objValue, Value, Me.dt750_031.EC1_EccPregColumn.ColumnName)
                Me.Item(col) = objValue
            End Set
        End Property

        Public ReadOnly Property EC1_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = Me.dt750_031.EC1_EccPregColumn
                Dim value As Object = Me.Item(col)
                Dim result As Long = Me.GetFieldlong(value, Me.dt750_031.EC1_EccPregColumn.ColumnName, bolNegative)
                Me.Item(col) = value
                Return result
            End Get
        End Property

        Public Property EC1_Dec() As Long
            Get
                Dim col As DataColumn = Me.dt750_031.EC1_DecColumn
                Dim value As Object = Me.Item(col)
                Dim result As Long = Me.GetFieldlong(value, Me.dt750_031.EC1_DecColumn.ColumnName, False)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As Long)
                Dim col As DataColumn = Me.dt750_031.EC1_DecColumn
                Dim objValue As Object = Me.Item(col)
                Me.SetField(objValue, Value, Me.dt750_031.EC1_DecColumn.ColumnName)
                Me.Item(col) = objValue
            End Set
        End Property

        Public ReadOnly Property EC1_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = Me.dt750_031.EC1_DecColumn
                Dim value As Object = Me.Item(col)
                Dim result As Long = Me.GetFieldlong(value, Me.dt750_031.EC1_DecColumn.ColumnName, bolNegative)
                Me.Item(col) = value
                Return result
            End Get
        End Property

        Public Property EC1_ValCiv() As Long
            Get
                Dim col As DataColumn = Me.dt750_031.EC1_ValCivColumn
                Dim value As Object = Me.Item(col)
                Dim result As Long = Me.GetFieldlong(value, Me.dt750_031.EC1_ValCivColumn.ColumnName, False)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As Long)
                Dim col As DataColumn = Me.dt750_031.EC1_ValCivColumn
                Dim objValue As Object = Me.Item(col)
                Me.SetField(objValue, Value, Me.dt750_031.EC1_ValCivColumn.ColumnName)
                Me.Item(col) = objValue
            End Set
        End Property

        Public ReadOnly Property EC1_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = Me.dt750_031.EC1_ValCivColumn
                Dim value As Object = Me.Item(col)
                Dim result As Long = Me.GetFieldlong(value, Me.dt750_031.EC1_ValCivColumn.ColumnName, bolNegative)
                Me.Item(col) = value
                Return result
            End Get
        End Property

        Public Property EC1_ValFis() As Long
            Get
                Dim col As DataColumn = Me.dt750_031.EC1_ValFisColumn
                Dim value As Object = Me.Item(col)
                Dim result As Long = Me.GetFieldlong(value, Me.dt750_031.EC1_ValFisColumn.ColumnName, False)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As Long)
                Dim col As DataColumn = Me.dt750_031.EC1_ValFisColumn
                Dim objValue As Object = Me.Item(col)
                Me.SetField(objValue, Value, Me.dt750_031.EC1_ValFisColumn.ColumnName)
                Me.Item(col) = objValue
            End Set
        End Property

        Public ReadOnly Property EC1_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = Me.dt750_031.EC1_ValFisColumn
                Dim value As Object = Me.Item(col)
                Dim result As Long = Me.GetFieldlong(value, Me.dt750_031.EC1_ValFisColumn.ColumnName, bolNegative)
                Me.Item(col) = value
                Return result
            End Get
        End Property

        Public Property EC1_EccResidua() As Long
            Get
                Dim col As DataColumn = Me.dt750_031.EC1_EccResiduaColumn
                Dim value As Object = Me.Item(col)
                Dim result As Long = Me.GetFieldlong(value, Me.dt750_031.EC1_EccResiduaColumn.ColumnName, False)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As Long)
                Dim col As DataColumn = Me.dt750_031.EC1_EccResiduaColumn
                Dim objValue As Object = Me.Item(col)
                Me.SetField(objValue, Value, Me.dt750_031.EC1_EccResiduaColumn.ColumnName)
                Me.Item(col) = objValue
            End Set
        End Property

        Public ReadOnly Property EC1_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = Me.dt750_031.EC1_EccResiduaColumn
                Dim value As Object = Me.Item(col)
                Dim result As Long = Me.GetFieldlong(value, Me.dt750_031.EC1_EccResiduaColumn.ColumnName, bolNegative)
                Me.Item(col) = value
                Return result
            End Get
        End Property

        Public Property EC2_EccPreg() As Long
            Get
                Dim col As DataColumn = Me.dt750_031.EC2_EccPregColumn
                Dim value As Object = Me.Item(col)
                Dim result As Long = Me.GetFieldlong(value, Me.dt750_031.EC2_EccPregColumn.ColumnName, False)
                Me.Item(col) = value
                Return result
            End Get
            Set(ByVal Value As Long)
                Dim col As DataColumn = Me.dt750_031.EC2_EccPregColumn
                Dim objValue As Object = Me.Item(col)
                Me.SetField(objValue, Value, Me.dt750_031.EC2_EccPregColumn.ColumnName)
                Me.Item(col) = objValue
            End Set
        End Property

        Public ReadOnly Property EC2_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = Me.dt750_031.EC2_EccPregColumn
                Dim value As Object = Me.Item(col)
                Dim result As Long = Me.GetFieldlong(value, Me.dt750_031.EC2_EccPregColumn.ColumnName, bolNegative)
                Me.Item(col) = value
                Return result
            End Get
        End Property

    End Class


End Class

Partial Public Class ds750_031
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_031Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property EC11_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_EccPregColumn), Me.dt750_031.EC11_EccPregColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC11_EccPregColumn), value, Me.dt750_031.EC11_EccPregColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC11_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_EccPregColumn), Me.dt750_031.EC11_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC11_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_DecColumn), Me.dt750_031.EC11_DecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC11_DecColumn), value, Me.dt750_031.EC11_DecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC11_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_DecColumn), Me.dt750_031.EC11_DecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC11_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_ValCivColumn), Me.dt750_031.EC11_ValCivColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC11_ValCivColumn), value, Me.dt750_031.EC11_ValCivColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC11_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_ValCivColumn), Me.dt750_031.EC11_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC11_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_ValFisColumn), Me.dt750_031.EC11_ValFisColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC11_ValFisColumn), value, Me.dt750_031.EC11_ValFisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC11_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_ValFisColumn), Me.dt750_031.EC11_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC11_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_EccResiduaColumn), Me.dt750_031.EC11_EccResiduaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC11_EccResiduaColumn), value, Me.dt750_031.EC11_EccResiduaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC11_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_EccResiduaColumn), Me.dt750_031.EC11_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC12_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_EccPregColumn), Me.dt750_031.EC12_EccPregColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC12_EccPregColumn), value, Me.dt750_031.EC12_EccPregColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC12_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_EccPregColumn), Me.dt750_031.EC12_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC12_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_DecColumn), Me.dt750_031.EC12_DecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC12_DecColumn), value, Me.dt750_031.EC12_DecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC12_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_DecColumn), Me.dt750_031.EC12_DecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC12_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_ValCivColumn), Me.dt750_031.EC12_ValCivColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC12_ValCivColumn), value, Me.dt750_031.EC12_ValCivColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC12_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_ValCivColumn), Me.dt750_031.EC12_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC12_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_ValFisColumn), Me.dt750_031.EC12_ValFisColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC12_ValFisColumn), value, Me.dt750_031.EC12_ValFisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC12_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_ValFisColumn), Me.dt750_031.EC12_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC12_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_EccResiduaColumn), Me.dt750_031.EC12_EccResiduaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC12_EccResiduaColumn), value, Me.dt750_031.EC12_EccResiduaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC12_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_EccResiduaColumn), Me.dt750_031.EC12_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC13_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_EccPregColumn), Me.dt750_031.EC13_EccPregColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC13_EccPregColumn), value, Me.dt750_031.EC13_EccPregColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC13_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_EccPregColumn), Me.dt750_031.EC13_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC13_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_DecColumn), Me.dt750_031.EC13_DecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC13_DecColumn), value, Me.dt750_031.EC13_DecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC13_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_DecColumn), Me.dt750_031.EC13_DecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC13_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_ValCivColumn), Me.dt750_031.EC13_ValCivColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC13_ValCivColumn), value, Me.dt750_031.EC13_ValCivColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC13_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_ValCivColumn), Me.dt750_031.EC13_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC13_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_ValFisColumn), Me.dt750_031.EC13_ValFisColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC13_ValFisColumn), value, Me.dt750_031.EC13_ValFisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC13_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_ValFisColumn), Me.dt750_031.EC13_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC13_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_EccResiduaColumn), Me.dt750_031.EC13_EccResiduaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC13_EccResiduaColumn), value, Me.dt750_031.EC13_EccResiduaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC13_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_EccResiduaColumn), Me.dt750_031.EC13_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC14_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_EccPregColumn), Me.dt750_031.EC14_EccPregColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC14_EccPregColumn), value, Me.dt750_031.EC14_EccPregColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC14_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_EccPregColumn), Me.dt750_031.EC14_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC14_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_DecColumn), Me.dt750_031.EC14_DecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC14_DecColumn), value, Me.dt750_031.EC14_DecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC14_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_DecColumn), Me.dt750_031.EC14_DecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC14_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_ValCivColumn), Me.dt750_031.EC14_ValCivColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC14_ValCivColumn), value, Me.dt750_031.EC14_ValCivColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC14_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_ValCivColumn), Me.dt750_031.EC14_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC14_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_ValFisColumn), Me.dt750_031.EC14_ValFisColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC14_ValFisColumn), value, Me.dt750_031.EC14_ValFisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC14_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_ValFisColumn), Me.dt750_031.EC14_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC14_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_EccResiduaColumn), Me.dt750_031.EC14_EccResiduaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC14_EccResiduaColumn), value, Me.dt750_031.EC14_EccResiduaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC14_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_EccResiduaColumn), Me.dt750_031.EC14_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC15_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC15_EccPregColumn), Me.dt750_031.EC15_EccPregColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC15_EccPregColumn), value, Me.dt750_031.EC15_EccPregColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC15_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC15_EccPregColumn), Me.dt750_031.EC15_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC15_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC15_DecColumn), Me.dt750_031.EC15_DecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC15_DecColumn), value, Me.dt750_031.EC15_DecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC15_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC15_DecColumn), Me.dt750_031.EC15_DecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_031
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_031Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property EC19_EccResidua() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC19_EccResiduaColumn), Me.dt750_031.EC19_EccResiduaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC19_EccResiduaColumn), value, Me.dt750_031.EC19_EccResiduaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC19_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC19_EccResiduaColumn), Me.dt750_031.EC19_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TipoInsSezI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_031.TipoInsSezIColumn), Me.dt750_031.TipoInsSezIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.TipoInsSezIColumn), value, Me.dt750_031.TipoInsSezIColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC1_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC1_BarColumn), Me.dt750_031.EC1_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC1_BarColumn), value, Me.dt750_031.EC1_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC2_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC2_BarColumn), Me.dt750_031.EC2_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC2_BarColumn), value, Me.dt750_031.EC2_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC3_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC3_BarColumn), Me.dt750_031.EC3_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC3_BarColumn), value, Me.dt750_031.EC3_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC4_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC4_BarColumn), Me.dt750_031.EC4_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC4_BarColumn), value, Me.dt750_031.EC4_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC5_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC5_BarColumn), Me.dt750_031.EC5_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC5_BarColumn), value, Me.dt750_031.EC5_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC6_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC6_BarColumn), Me.dt750_031.EC6_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC6_BarColumn), value, Me.dt750_031.EC6_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC4_EccResMarchi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC4_EccResMarchiColumn), Me.dt750_031.EC4_EccResMarchiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC4_EccResMarchiColumn), value, Me.dt750_031.EC4_EccResMarchiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC4_EccResMarchi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC4_EccResMarchiColumn), Me.dt750_031.EC4_EccResMarchiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC6_EccResMarchi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC6_EccResMarchiColumn), Me.dt750_031.EC6_EccResMarchiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC6_EccResMarchiColumn), value, Me.dt750_031.EC6_EccResMarchiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC6_EccResMarchi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC6_EccResMarchiColumn), Me.dt750_031.EC6_EccResMarchiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC8_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC8_ManColumn), Me.dt750_031.EC8_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC8_ManColumn), value, Me.dt750_031.EC8_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC8_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC8_ManColumn), Me.dt750_031.EC8_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC9_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC9_ManColumn), Me.dt750_031.EC9_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC9_ManColumn), value, Me.dt750_031.EC9_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC9_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC9_ManColumn), Me.dt750_031.EC9_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC10_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC10_ManColumn), Me.dt750_031.EC10_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC10_ManColumn), value, Me.dt750_031.EC10_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC10_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC10_ManColumn), Me.dt750_031.EC10_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC11_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC11_ManColumn), Me.dt750_031.EC11_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC11_ManColumn), value, Me.dt750_031.EC11_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC11_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC11_ManColumn), Me.dt750_031.EC11_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC8_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC8_BarColumn), Me.dt750_031.EC8_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC8_BarColumn), value, Me.dt750_031.EC8_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC9_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC9_BarColumn), Me.dt750_031.EC9_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC9_BarColumn), value, Me.dt750_031.EC9_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC10_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC10_BarColumn), Me.dt750_031.EC10_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC10_BarColumn), value, Me.dt750_031.EC10_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC11_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC11_BarColumn), Me.dt750_031.EC11_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC11_BarColumn), value, Me.dt750_031.EC11_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC13_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC13_ManColumn), Me.dt750_031.EC13_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC13_ManColumn), value, Me.dt750_031.EC13_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC13_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC13_ManColumn), Me.dt750_031.EC13_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC14_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC14_ManColumn), Me.dt750_031.EC14_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC14_ManColumn), value, Me.dt750_031.EC14_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC14_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC14_ManColumn), Me.dt750_031.EC14_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC15_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC15_ManColumn), Me.dt750_031.EC15_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC15_ManColumn), value, Me.dt750_031.EC15_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC15_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC15_ManColumn), Me.dt750_031.EC15_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC16_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC16_ManColumn), Me.dt750_031.EC16_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC16_ManColumn), value, Me.dt750_031.EC16_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC16_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC16_ManColumn), Me.dt750_031.EC16_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC17_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC17_ManColumn), Me.dt750_031.EC17_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC17_ManColumn), value, Me.dt750_031.EC17_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC17_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC17_ManColumn), Me.dt750_031.EC17_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC18_Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC18_ManColumn), Me.dt750_031.EC18_ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC18_ManColumn), value, Me.dt750_031.EC18_ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC18_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_031.EC18_ManColumn), Me.dt750_031.EC18_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC13_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC13_BarColumn), Me.dt750_031.EC13_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC13_BarColumn), value, Me.dt750_031.EC13_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC14_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC14_BarColumn), Me.dt750_031.EC14_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC14_BarColumn), value, Me.dt750_031.EC14_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC15_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC15_BarColumn), Me.dt750_031.EC15_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC15_BarColumn), value, Me.dt750_031.EC15_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC16_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC16_BarColumn), Me.dt750_031.EC16_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC16_BarColumn), value, Me.dt750_031.EC16_BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property EC17_Bar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_031.EC17_BarColumn), Me.dt750_031.EC17_BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_031.EC17_BarColumn), value, Me.dt750_031.EC17_BarColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
