Option Explicit On
Option Strict Off

Imports Bridator.Framework.Base
Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class ds750_450
    Inherits Serv_DefBase.DataSetBase
    
    Private dt750_450 As _750_450DataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
    End Sub
    
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_450")) Is Nothing) Then
                Me.Tables.Add(New _750_450DataTable(ds.Tables("750_450")))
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
    
    Friend Overloads Sub InitVars()
        Me.dt750_450 = CType(MyBase.Tables("750_450"),_750_450DataTable)
        If (Not (Me.dt750_450) Is Nothing) Then
            Me.dt750_450.InitVars
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "ds750_450"
        Me.EnforceConstraints = true
        Me.dt750_450 = New _750_450DataTable()
        MyBase.Tables.Add(Me.dt750_450)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Public Function GetTabellaByType(ByVal objtype As Type) As Serv_DefBase.DataTableBase
        Dim tb As Global.System.Data.DataTable
        For Each tb In MyBase.Tables
            If Object.Equals(tb.GetType, objtype) Then
                Return CType(tb,Serv_DefBase.DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    
    Public ReadOnly Property _750_450() As _750_450DataTable
        Get
            Return Me.dt750_450
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ds750_450 = CType(MyBase.Clone,ds750_450)
        cln.InitVars
        Return cln
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_450DataTable
        Inherits Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcDatVar As Global.System.Data.DataColumn
        
        Private dcOraVar As Global.System.Data.DataColumn
        
        Private dcFlagEdit As Global.System.Data.DataColumn
        
        Private dcChiavePadre As Global.System.Data.DataColumn
        
        Private dcChiaveCustom As Global.System.Data.DataColumn
        
        Private dcCalcolo As Global.System.Data.DataColumn
        
        Private dcI_CodReg As Global.System.Data.DataColumn
        
        Private dcI_DesReg_Irap As Global.System.Data.DataColumn
        
        Private dcI_TotImpRid_Rid As Global.System.Data.DataColumn
        
        Private dcI_CreIrap As Global.System.Data.DataColumn
        
        Private dcI_CalcCredIRAP As Global.System.Data.DataColumn
        
        Private dcI_CreDimAcc As Global.System.Data.DataColumn
        
        Private dcI_FlagCalcAcc_Rid As Global.System.Data.DataColumn
        
        Private dcI_ImpAcconto_Rid As Global.System.Data.DataColumn
        
        Private dcI_AccTot_Rid As Global.System.Data.DataColumn
        
        Private dcI_IAccDov_Rid As Global.System.Data.DataColumn
        
        Private dcI_IAccVers_Rid As Global.System.Data.DataColumn
        
        Private dcI_IIAccDov_Rid As Global.System.Data.DataColumn
        
        Private dcI_IIAccVers_Rid As Global.System.Data.DataColumn
        
        Private dcI_CredUtil_Rid As Global.System.Data.DataColumn
        
        Private dcQ_CreIRESDaRX As Global.System.Data.DataColumn
        
        Private dcQ_CalcCredIRES As Global.System.Data.DataColumn
        
        Private dcQ_CreDimAcc As Global.System.Data.DataColumn
        
        Private dcQ_CalcAcconti As Global.System.Data.DataColumn
        
        Private dcQ_Imposta As Global.System.Data.DataColumn
        
        Private dcQ_AccTot As Global.System.Data.DataColumn
        
        Private dcQ_IAccDov As Global.System.Data.DataColumn
        
        Private dcQ_IIAccDov As Global.System.Data.DataColumn
        
        Private dcQ_IAccDaVers As Global.System.Data.DataColumn
        
        Private dcQ_IIAccDaVers As Global.System.Data.DataColumn
        
        Private dcQ_CredUtil As Global.System.Data.DataColumn
        
        Private dcI_DaVersare As Global.System.Data.DataColumn
        
        Private dcQ_DaVersare As Global.System.Data.DataColumn
        
        Private dcIIAccDL124_Calc As Global.System.Data.DataColumn
        
        Private dcIIAccDL124 As Global.System.Data.DataColumn
        
        Private dcW2_CreIRESDaRX As Global.System.Data.DataColumn
        
        Private dcW2_CalcCredIRES As Global.System.Data.DataColumn
        
        Private dcW2_CreDimAcc As Global.System.Data.DataColumn
        
        Private dcW2_Calc_Acc As Global.System.Data.DataColumn
        
        Private dcW2_Imposta As Global.System.Data.DataColumn
        
        Private dcW2_AccTot As Global.System.Data.DataColumn
        
        Private dcW2_IAcc As Global.System.Data.DataColumn
        
        Private dcW2_IAccDaVers As Global.System.Data.DataColumn
        
        Private dcW2_IIAcc As Global.System.Data.DataColumn
        
        Private dcW2_IIAccDaVers As Global.System.Data.DataColumn
        
        Private dcW2_IrpCre As Global.System.Data.DataColumn
        
        Private dcW_CreIRESDaRX As Global.System.Data.DataColumn
        
        Private dcW_CalcCredIRES As Global.System.Data.DataColumn
        
        Private dcW_CreDimAcc As Global.System.Data.DataColumn
        
        Private dcW_Calc_Acc As Global.System.Data.DataColumn
        
        Private dcW_Imposta As Global.System.Data.DataColumn
        
        Private dcW_AccTot As Global.System.Data.DataColumn
        
        Private dcW_IAcc As Global.System.Data.DataColumn
        
        Private dcW_IAccDaVers As Global.System.Data.DataColumn
        
        Private dcW_IIAcc As Global.System.Data.DataColumn
        
        Private dcW_IIAccDaVers As Global.System.Data.DataColumn
        
        Private dcW_IrpCre As Global.System.Data.DataColumn
        
        Private dcW2_DaVersare As Global.System.Data.DataColumn
        
        Private dcW_DaVersare As Global.System.Data.DataColumn
        
        Private dcI_IAccVers_Rid_Vers As Global.System.Data.DataColumn
        
        Private dcI_Ridetermina_I As Global.System.Data.DataColumn
        
        Private dcI_Ridetermina As Global.System.Data.DataColumn
        
        Private dcI_AccRid As Global.System.Data.DataColumn
        
        Private dcI_IAccDovRid As Global.System.Data.DataColumn
        
        Private dcI_IIAccDovRid As Global.System.Data.DataColumn
        
        Private dcI_IAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcI_IIAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcQ_IAccDaVer_Vers As Global.System.Data.DataColumn
        
        Private dcQ_Ridetermina_I As Global.System.Data.DataColumn
        
        Private dcQ_Ridetermina As Global.System.Data.DataColumn
        
        Private dcQ_AccRid As Global.System.Data.DataColumn
        
        Private dcQ_IAccDovRid As Global.System.Data.DataColumn
        
        Private dcQ_IIAccDovRid As Global.System.Data.DataColumn
        
        Private dcQ_IAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcQ_IIAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcW2_IAccDaVers_Vers As Global.System.Data.DataColumn
        
        Private dcW2_Ridetermina_I As Global.System.Data.DataColumn
        
        Private dcW2_Ridetermina As Global.System.Data.DataColumn
        
        Private dcW2_AccRid As Global.System.Data.DataColumn
        
        Private dcW2_IAccDovRid As Global.System.Data.DataColumn
        
        Private dcW2_IIAccDovRid As Global.System.Data.DataColumn
        
        Private dcW2_IAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcW2_IIAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcW_IAccDaVers_Vers As Global.System.Data.DataColumn
        
        Private dcW_Ridetermina_I As Global.System.Data.DataColumn
        
        Private dcW_Ridetermina As Global.System.Data.DataColumn
        
        Private dcW_AccRid As Global.System.Data.DataColumn
        
        Private dcW_IAccDovRid As Global.System.Data.DataColumn
        
        Private dcW_IIAccDovRid As Global.System.Data.DataColumn
        
        Private dcW_IAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcW_IIAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcSimulaRide As Global.System.Data.DataColumn
        
        Private dcW8_CreIRESDaRX As Global.System.Data.DataColumn
        
        Private dcW8_CalcCredIRES As Global.System.Data.DataColumn
        
        Private dcW8_CreDimAcc As Global.System.Data.DataColumn
        
        Private dcW8_Calc_Acc As Global.System.Data.DataColumn
        
        Private dcW8_Imposta As Global.System.Data.DataColumn
        
        Private dcW8_AccTot As Global.System.Data.DataColumn
        
        Private dcW8_IAcc As Global.System.Data.DataColumn
        
        Private dcW8_IAccDaVers As Global.System.Data.DataColumn
        
        Private dcW8_IIAcc As Global.System.Data.DataColumn
        
        Private dcW8_IIAccDaVers As Global.System.Data.DataColumn
        
        Private dcW8_IAccDaVers_Vers As Global.System.Data.DataColumn
        
        Private dcW8_IrpCre As Global.System.Data.DataColumn
        
        Private dcW8_DaVersare As Global.System.Data.DataColumn
        
        Private dcW8_Ridetermina_I As Global.System.Data.DataColumn
        
        Private dcW8_Ridetermina As Global.System.Data.DataColumn
        
        Private dcW8_AccRid As Global.System.Data.DataColumn
        
        Private dcW8_IAccDovRid As Global.System.Data.DataColumn
        
        Private dcW8_IIAccDovRid As Global.System.Data.DataColumn
        
        Private dcW8_IAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcW8_IIAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcSys_NumArc As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcSys_NumDic As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("750_450")
            Me.InitClass
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "TELROTRO-2024"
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
            Me.dcI_CodReg = MyBase.Columns("I_CodReg")
            Me.dcI_DesReg_Irap = MyBase.Columns("I_DesReg_Irap")
            Me.dcI_TotImpRid_Rid = MyBase.Columns("I_TotImpRid_Rid")
            Me.dcI_CreIrap = MyBase.Columns("I_CreIrap")
            Me.dcI_CalcCredIRAP = MyBase.Columns("I_CalcCredIRAP")
            Me.dcI_CreDimAcc = MyBase.Columns("I_CreDimAcc")
            Me.dcI_FlagCalcAcc_Rid = MyBase.Columns("I_FlagCalcAcc_Rid")
            Me.dcI_ImpAcconto_Rid = MyBase.Columns("I_ImpAcconto_Rid")
            Me.dcI_AccTot_Rid = MyBase.Columns("I_AccTot_Rid")
            Me.dcI_IAccDov_Rid = MyBase.Columns("I_IAccDov_Rid")
            Me.dcI_IAccVers_Rid = MyBase.Columns("I_IAccVers_Rid")
            Me.dcI_IIAccDov_Rid = MyBase.Columns("I_IIAccDov_Rid")
            Me.dcI_IIAccVers_Rid = MyBase.Columns("I_IIAccVers_Rid")
            Me.dcI_CredUtil_Rid = MyBase.Columns("I_CredUtil_Rid")
            Me.dcQ_CreIRESDaRX = MyBase.Columns("Q_CreIRESDaRX")
            Me.dcQ_CalcCredIRES = MyBase.Columns("Q_CalcCredIRES")
            Me.dcQ_CreDimAcc = MyBase.Columns("Q_CreDimAcc")
            Me.dcQ_CalcAcconti = MyBase.Columns("Q_CalcAcconti")
            Me.dcQ_Imposta = MyBase.Columns("Q_Imposta")
            Me.dcQ_AccTot = MyBase.Columns("Q_AccTot")
            Me.dcQ_IAccDov = MyBase.Columns("Q_IAccDov")
            Me.dcQ_IIAccDov = MyBase.Columns("Q_IIAccDov")
            Me.dcQ_IAccDaVers = MyBase.Columns("Q_IAccDaVers")
            Me.dcQ_IIAccDaVers = MyBase.Columns("Q_IIAccDaVers")
            Me.dcQ_CredUtil = MyBase.Columns("Q_CredUtil")
            Me.dcI_DaVersare = MyBase.Columns("I_DaVersare")
            Me.dcQ_DaVersare = MyBase.Columns("Q_DaVersare")
            Me.dcIIAccDL124_Calc = MyBase.Columns("IIAccDL124_Calc")
            Me.dcIIAccDL124 = MyBase.Columns("IIAccDL124")
            Me.dcW2_CreIRESDaRX = MyBase.Columns("W2_CreIRESDaRX")
            Me.dcW2_CalcCredIRES = MyBase.Columns("W2_CalcCredIRES")
            Me.dcW2_CreDimAcc = MyBase.Columns("W2_CreDimAcc")
            Me.dcW2_Calc_Acc = MyBase.Columns("W2_Calc_Acc")
            Me.dcW2_Imposta = MyBase.Columns("W2_Imposta")
            Me.dcW2_AccTot = MyBase.Columns("W2_AccTot")
            Me.dcW2_IAcc = MyBase.Columns("W2_IAcc")
            Me.dcW2_IAccDaVers = MyBase.Columns("W2_IAccDaVers")
            Me.dcW2_IIAcc = MyBase.Columns("W2_IIAcc")
            Me.dcW2_IIAccDaVers = MyBase.Columns("W2_IIAccDaVers")
            Me.dcW2_IrpCre = MyBase.Columns("W2_IrpCre")
            Me.dcW_CreIRESDaRX = MyBase.Columns("W_CreIRESDaRX")
            Me.dcW_CalcCredIRES = MyBase.Columns("W_CalcCredIRES")
            Me.dcW_CreDimAcc = MyBase.Columns("W_CreDimAcc")
            Me.dcW_Calc_Acc = MyBase.Columns("W_Calc_Acc")
            Me.dcW_Imposta = MyBase.Columns("W_Imposta")
            Me.dcW_AccTot = MyBase.Columns("W_AccTot")
            Me.dcW_IAcc = MyBase.Columns("W_IAcc")
            Me.dcW_IAccDaVers = MyBase.Columns("W_IAccDaVers")
            Me.dcW_IIAcc = MyBase.Columns("W_IIAcc")
            Me.dcW_IIAccDaVers = MyBase.Columns("W_IIAccDaVers")
            Me.dcW_IrpCre = MyBase.Columns("W_IrpCre")
            Me.dcW2_DaVersare = MyBase.Columns("W2_DaVersare")
            Me.dcW_DaVersare = MyBase.Columns("W_DaVersare")
            Me.dcI_IAccVers_Rid_Vers = MyBase.Columns("I_IAccVers_Rid_Vers")
            Me.dcI_Ridetermina_I = MyBase.Columns("I_Ridetermina_I")
            Me.dcI_Ridetermina = MyBase.Columns("I_Ridetermina")
            Me.dcI_AccRid = MyBase.Columns("I_AccRid")
            Me.dcI_IAccDovRid = MyBase.Columns("I_IAccDovRid")
            Me.dcI_IIAccDovRid = MyBase.Columns("I_IIAccDovRid")
            Me.dcI_IAccDaVersRid = MyBase.Columns("I_IAccDaVersRid")
            Me.dcI_IIAccDaVersRid = MyBase.Columns("I_IIAccDaVersRid")
            Me.dcQ_IAccDaVer_Vers = MyBase.Columns("Q_IAccDaVer_Vers")
            Me.dcQ_Ridetermina_I = MyBase.Columns("Q_Ridetermina_I")
            Me.dcQ_Ridetermina = MyBase.Columns("Q_Ridetermina")
            Me.dcQ_AccRid = MyBase.Columns("Q_AccRid")
            Me.dcQ_IAccDovRid = MyBase.Columns("Q_IAccDovRid")
            Me.dcQ_IIAccDovRid = MyBase.Columns("Q_IIAccDovRid")
            Me.dcQ_IAccDaVersRid = MyBase.Columns("Q_IAccDaVersRid")
            Me.dcQ_IIAccDaVersRid = MyBase.Columns("Q_IIAccDaVersRid")
            Me.dcW2_IAccDaVers_Vers = MyBase.Columns("W2_IAccDaVers_Vers")
            Me.dcW2_Ridetermina_I = MyBase.Columns("W2_Ridetermina_I")
            Me.dcW2_Ridetermina = MyBase.Columns("W2_Ridetermina")
            Me.dcW2_AccRid = MyBase.Columns("W2_AccRid")
            Me.dcW2_IAccDovRid = MyBase.Columns("W2_IAccDovRid")
            Me.dcW2_IIAccDovRid = MyBase.Columns("W2_IIAccDovRid")
            Me.dcW2_IAccDaVersRid = MyBase.Columns("W2_IAccDaVersRid")
            Me.dcW2_IIAccDaVersRid = MyBase.Columns("W2_IIAccDaVersRid")
            Me.dcW_IAccDaVers_Vers = MyBase.Columns("W_IAccDaVers_Vers")
            Me.dcW_Ridetermina_I = MyBase.Columns("W_Ridetermina_I")
            Me.dcW_Ridetermina = MyBase.Columns("W_Ridetermina")
            Me.dcW_AccRid = MyBase.Columns("W_AccRid")
            Me.dcW_IAccDovRid = MyBase.Columns("W_IAccDovRid")
            Me.dcW_IIAccDovRid = MyBase.Columns("W_IIAccDovRid")
            Me.dcW_IAccDaVersRid = MyBase.Columns("W_IAccDaVersRid")
            Me.dcW_IIAccDaVersRid = MyBase.Columns("W_IIAccDaVersRid")
            Me.dcSimulaRide = MyBase.Columns("SimulaRide")
            Me.dcW8_CreIRESDaRX = MyBase.Columns("W8_CreIRESDaRX")
            Me.dcW8_CalcCredIRES = MyBase.Columns("W8_CalcCredIRES")
            Me.dcW8_CreDimAcc = MyBase.Columns("W8_CreDimAcc")
            Me.dcW8_Calc_Acc = MyBase.Columns("W8_Calc_Acc")
            Me.dcW8_Imposta = MyBase.Columns("W8_Imposta")
            Me.dcW8_AccTot = MyBase.Columns("W8_AccTot")
            Me.dcW8_IAcc = MyBase.Columns("W8_IAcc")
            Me.dcW8_IAccDaVers = MyBase.Columns("W8_IAccDaVers")
            Me.dcW8_IIAcc = MyBase.Columns("W8_IIAcc")
            Me.dcW8_IIAccDaVers = MyBase.Columns("W8_IIAccDaVers")
            Me.dcW8_IAccDaVers_Vers = MyBase.Columns("W8_IAccDaVers_Vers")
            Me.dcW8_IrpCre = MyBase.Columns("W8_IrpCre")
            Me.dcW8_DaVersare = MyBase.Columns("W8_DaVersare")
            Me.dcW8_Ridetermina_I = MyBase.Columns("W8_Ridetermina_I")
            Me.dcW8_Ridetermina = MyBase.Columns("W8_Ridetermina")
            Me.dcW8_AccRid = MyBase.Columns("W8_AccRid")
            Me.dcW8_IAccDovRid = MyBase.Columns("W8_IAccDovRid")
            Me.dcW8_IIAccDovRid = MyBase.Columns("W8_IIAccDovRid")
            Me.dcW8_IAccDaVersRid = MyBase.Columns("W8_IAccDaVersRid")
            Me.dcW8_IIAccDaVersRid = MyBase.Columns("W8_IIAccDaVersRid")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_450
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_450DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Private Sub InitClass()
            Me.dcFLAG = New System.Data.DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            Me.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New System.Data.DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            Me.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New System.Data.DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            Me.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            Me.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 4
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiavePadre)
            Me.dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiaveCustom)
            Me.dcCalcolo = New System.Data.DataColumn("Calcolo", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalcolo)
            Me.dcI_CodReg = New System.Data.DataColumn("I_CodReg", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcI_CodReg.MaxLength = 2
            Me.Columns.Add(Me.dcI_CodReg)
            Me.dcI_DesReg_Irap = New System.Data.DataColumn("I_DesReg_Irap", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcI_DesReg_Irap.MaxLength = 28
            Me.Columns.Add(Me.dcI_DesReg_Irap)
            Me.dcI_TotImpRid_Rid = New System.Data.DataColumn("I_TotImpRid_Rid", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_TotImpRid_Rid)
            Me.dcI_CreIrap = New System.Data.DataColumn("I_CreIrap", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_CreIrap)
            Me.dcI_CalcCredIRAP = New System.Data.DataColumn("I_CalcCredIRAP", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_CalcCredIRAP)
            Me.dcI_CreDimAcc = New System.Data.DataColumn("I_CreDimAcc", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_CreDimAcc)
            Me.dcI_FlagCalcAcc_Rid = New System.Data.DataColumn("I_FlagCalcAcc_Rid", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_FlagCalcAcc_Rid)
            Me.dcI_ImpAcconto_Rid = New System.Data.DataColumn("I_ImpAcconto_Rid", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_ImpAcconto_Rid)
            Me.dcI_AccTot_Rid = New System.Data.DataColumn("I_AccTot_Rid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_AccTot_Rid)
            Me.dcI_IAccDov_Rid = New System.Data.DataColumn("I_IAccDov_Rid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IAccDov_Rid)
            Me.dcI_IAccVers_Rid = New System.Data.DataColumn("I_IAccVers_Rid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IAccVers_Rid)
            Me.dcI_IIAccDov_Rid = New System.Data.DataColumn("I_IIAccDov_Rid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IIAccDov_Rid)
            Me.dcI_IIAccVers_Rid = New System.Data.DataColumn("I_IIAccVers_Rid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IIAccVers_Rid)
            Me.dcI_CredUtil_Rid = New System.Data.DataColumn("I_CredUtil_Rid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_CredUtil_Rid)
            Me.dcQ_CreIRESDaRX = New System.Data.DataColumn("Q_CreIRESDaRX", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CreIRESDaRX)
            Me.dcQ_CalcCredIRES = New System.Data.DataColumn("Q_CalcCredIRES", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CalcCredIRES)
            Me.dcQ_CreDimAcc = New System.Data.DataColumn("Q_CreDimAcc", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CreDimAcc)
            Me.dcQ_CalcAcconti = New System.Data.DataColumn("Q_CalcAcconti", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CalcAcconti)
            Me.dcQ_Imposta = New System.Data.DataColumn("Q_Imposta", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Imposta)
            Me.dcQ_AccTot = New System.Data.DataColumn("Q_AccTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_AccTot)
            Me.dcQ_IAccDov = New System.Data.DataColumn("Q_IAccDov", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IAccDov)
            Me.dcQ_IIAccDov = New System.Data.DataColumn("Q_IIAccDov", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IIAccDov)
            Me.dcQ_IAccDaVers = New System.Data.DataColumn("Q_IAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IAccDaVers)
            Me.dcQ_IIAccDaVers = New System.Data.DataColumn("Q_IIAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IIAccDaVers)
            Me.dcQ_CredUtil = New System.Data.DataColumn("Q_CredUtil", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CredUtil)
            Me.dcI_DaVersare = New System.Data.DataColumn("I_DaVersare", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_DaVersare)
            Me.dcQ_DaVersare = New System.Data.DataColumn("Q_DaVersare", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_DaVersare)
            Me.dcIIAccDL124_Calc = New System.Data.DataColumn("IIAccDL124_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcIIAccDL124_Calc)
            Me.dcIIAccDL124 = New System.Data.DataColumn("IIAccDL124", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIIAccDL124.MaxLength = 1
            Me.Columns.Add(Me.dcIIAccDL124)
            Me.dcW2_CreIRESDaRX = New System.Data.DataColumn("W2_CreIRESDaRX", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_CreIRESDaRX)
            Me.dcW2_CalcCredIRES = New System.Data.DataColumn("W2_CalcCredIRES", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_CalcCredIRES)
            Me.dcW2_CreDimAcc = New System.Data.DataColumn("W2_CreDimAcc", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_CreDimAcc)
            Me.dcW2_Calc_Acc = New System.Data.DataColumn("W2_Calc_Acc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_Calc_Acc)
            Me.dcW2_Imposta = New System.Data.DataColumn("W2_Imposta", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_Imposta)
            Me.dcW2_AccTot = New System.Data.DataColumn("W2_AccTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_AccTot)
            Me.dcW2_IAcc = New System.Data.DataColumn("W2_IAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IAcc)
            Me.dcW2_IAccDaVers = New System.Data.DataColumn("W2_IAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IAccDaVers)
            Me.dcW2_IIAcc = New System.Data.DataColumn("W2_IIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IIAcc)
            Me.dcW2_IIAccDaVers = New System.Data.DataColumn("W2_IIAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IIAccDaVers)
            Me.dcW2_IrpCre = New System.Data.DataColumn("W2_IrpCre", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IrpCre)
            Me.dcW_CreIRESDaRX = New System.Data.DataColumn("W_CreIRESDaRX", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_CreIRESDaRX)
            Me.dcW_CalcCredIRES = New System.Data.DataColumn("W_CalcCredIRES", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_CalcCredIRES)
            Me.dcW_CreDimAcc = New System.Data.DataColumn("W_CreDimAcc", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_CreDimAcc)
            Me.dcW_Calc_Acc = New System.Data.DataColumn("W_Calc_Acc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_Calc_Acc)
            Me.dcW_Imposta = New System.Data.DataColumn("W_Imposta", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_Imposta)
            Me.dcW_AccTot = New System.Data.DataColumn("W_AccTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_AccTot)
            Me.dcW_IAcc = New System.Data.DataColumn("W_IAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IAcc)
            Me.dcW_IAccDaVers = New System.Data.DataColumn("W_IAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IAccDaVers)
            Me.dcW_IIAcc = New System.Data.DataColumn("W_IIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IIAcc)
            Me.dcW_IIAccDaVers = New System.Data.DataColumn("W_IIAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IIAccDaVers)
            Me.dcW_IrpCre = New System.Data.DataColumn("W_IrpCre", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IrpCre)
            Me.dcW2_DaVersare = New System.Data.DataColumn("W2_DaVersare", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_DaVersare)
            Me.dcW_DaVersare = New System.Data.DataColumn("W_DaVersare", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_DaVersare)
            Me.dcI_IAccVers_Rid_Vers = New System.Data.DataColumn("I_IAccVers_Rid_Vers", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcI_IAccVers_Rid_Vers.MaxLength = 1
            Me.Columns.Add(Me.dcI_IAccVers_Rid_Vers)
            Me.dcI_Ridetermina_I = New System.Data.DataColumn("I_Ridetermina_I", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcI_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(Me.dcI_Ridetermina_I)
            Me.dcI_Ridetermina = New System.Data.DataColumn("I_Ridetermina", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcI_Ridetermina.MaxLength = 1
            Me.Columns.Add(Me.dcI_Ridetermina)
            Me.dcI_AccRid = New System.Data.DataColumn("I_AccRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_AccRid)
            Me.dcI_IAccDovRid = New System.Data.DataColumn("I_IAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IAccDovRid)
            Me.dcI_IIAccDovRid = New System.Data.DataColumn("I_IIAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IIAccDovRid)
            Me.dcI_IAccDaVersRid = New System.Data.DataColumn("I_IAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IAccDaVersRid)
            Me.dcI_IIAccDaVersRid = New System.Data.DataColumn("I_IIAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IIAccDaVersRid)
            Me.dcQ_IAccDaVer_Vers = New System.Data.DataColumn("Q_IAccDaVer_Vers", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcQ_IAccDaVer_Vers.MaxLength = 1
            Me.Columns.Add(Me.dcQ_IAccDaVer_Vers)
            Me.dcQ_Ridetermina_I = New System.Data.DataColumn("Q_Ridetermina_I", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcQ_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(Me.dcQ_Ridetermina_I)
            Me.dcQ_Ridetermina = New System.Data.DataColumn("Q_Ridetermina", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcQ_Ridetermina.MaxLength = 1
            Me.Columns.Add(Me.dcQ_Ridetermina)
            Me.dcQ_AccRid = New System.Data.DataColumn("Q_AccRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_AccRid)
            Me.dcQ_IAccDovRid = New System.Data.DataColumn("Q_IAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IAccDovRid)
            Me.dcQ_IIAccDovRid = New System.Data.DataColumn("Q_IIAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IIAccDovRid)
            Me.dcQ_IAccDaVersRid = New System.Data.DataColumn("Q_IAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IAccDaVersRid)
            Me.dcQ_IIAccDaVersRid = New System.Data.DataColumn("Q_IIAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IIAccDaVersRid)
            Me.dcW2_IAccDaVers_Vers = New System.Data.DataColumn("W2_IAccDaVers_Vers", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW2_IAccDaVers_Vers.MaxLength = 1
            Me.Columns.Add(Me.dcW2_IAccDaVers_Vers)
            Me.dcW2_Ridetermina_I = New System.Data.DataColumn("W2_Ridetermina_I", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW2_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(Me.dcW2_Ridetermina_I)
            Me.dcW2_Ridetermina = New System.Data.DataColumn("W2_Ridetermina", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW2_Ridetermina.MaxLength = 1
            Me.Columns.Add(Me.dcW2_Ridetermina)
            Me.dcW2_AccRid = New System.Data.DataColumn("W2_AccRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_AccRid)
            Me.dcW2_IAccDovRid = New System.Data.DataColumn("W2_IAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IAccDovRid)
            Me.dcW2_IIAccDovRid = New System.Data.DataColumn("W2_IIAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IIAccDovRid)
            Me.dcW2_IAccDaVersRid = New System.Data.DataColumn("W2_IAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IAccDaVersRid)
            Me.dcW2_IIAccDaVersRid = New System.Data.DataColumn("W2_IIAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IIAccDaVersRid)
            Me.dcW_IAccDaVers_Vers = New System.Data.DataColumn("W_IAccDaVers_Vers", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW_IAccDaVers_Vers.MaxLength = 1
            Me.Columns.Add(Me.dcW_IAccDaVers_Vers)
            Me.dcW_Ridetermina_I = New System.Data.DataColumn("W_Ridetermina_I", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(Me.dcW_Ridetermina_I)
            Me.dcW_Ridetermina = New System.Data.DataColumn("W_Ridetermina", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW_Ridetermina.MaxLength = 1
            Me.Columns.Add(Me.dcW_Ridetermina)
            Me.dcW_AccRid = New System.Data.DataColumn("W_AccRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_AccRid)
            Me.dcW_IAccDovRid = New System.Data.DataColumn("W_IAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IAccDovRid)
            Me.dcW_IIAccDovRid = New System.Data.DataColumn("W_IIAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IIAccDovRid)
            Me.dcW_IAccDaVersRid = New System.Data.DataColumn("W_IAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IAccDaVersRid)
            Me.dcW_IIAccDaVersRid = New System.Data.DataColumn("W_IIAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IIAccDaVersRid)
            Me.dcSimulaRide = New System.Data.DataColumn("SimulaRide", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcSimulaRide)
            Me.dcW8_CreIRESDaRX = New System.Data.DataColumn("W8_CreIRESDaRX", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_CreIRESDaRX)
            Me.dcW8_CalcCredIRES = New System.Data.DataColumn("W8_CalcCredIRES", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_CalcCredIRES)
            Me.dcW8_CreDimAcc = New System.Data.DataColumn("W8_CreDimAcc", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_CreDimAcc)
            Me.dcW8_Calc_Acc = New System.Data.DataColumn("W8_Calc_Acc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_Calc_Acc)
            Me.dcW8_Imposta = New System.Data.DataColumn("W8_Imposta", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_Imposta)
            Me.dcW8_AccTot = New System.Data.DataColumn("W8_AccTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_AccTot)
            Me.dcW8_IAcc = New System.Data.DataColumn("W8_IAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IAcc)
            Me.dcW8_IAccDaVers = New System.Data.DataColumn("W8_IAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IAccDaVers)
            Me.dcW8_IIAcc = New System.Data.DataColumn("W8_IIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IIAcc)
            Me.dcW8_IIAccDaVers = New System.Data.DataColumn("W8_IIAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IIAccDaVers)
            Me.dcW8_IAccDaVers_Vers = New System.Data.DataColumn("W8_IAccDaVers_Vers", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW8_IAccDaVers_Vers.MaxLength = 1
            Me.Columns.Add(Me.dcW8_IAccDaVers_Vers)
            Me.dcW8_IrpCre = New System.Data.DataColumn("W8_IrpCre", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IrpCre)
            Me.dcW8_DaVersare = New System.Data.DataColumn("W8_DaVersare", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_DaVersare)
            Me.dcW8_Ridetermina_I = New System.Data.DataColumn("W8_Ridetermina_I", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW8_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(Me.dcW8_Ridetermina_I)
            Me.dcW8_Ridetermina = New System.Data.DataColumn("W8_Ridetermina", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW8_Ridetermina.MaxLength = 1
            Me.Columns.Add(Me.dcW8_Ridetermina)
            Me.dcW8_AccRid = New System.Data.DataColumn("W8_AccRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_AccRid)
            Me.dcW8_IAccDovRid = New System.Data.DataColumn("W8_IAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IAccDovRid)
            Me.dcW8_IIAccDovRid = New System.Data.DataColumn("W8_IIAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IIAccDovRid)
            Me.dcW8_IAccDaVersRid = New System.Data.DataColumn("W8_IAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IAccDaVersRid)
            Me.dcW8_IIAccDaVersRid = New System.Data.DataColumn("W8_IIAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IIAccDaVersRid)
            Me.dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            Me.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            Me.Columns.Add(Me.dcSys_NumDic)
            Dim uniqueConstraint1 As System.Data.UniqueConstraint = New System.Data.UniqueConstraint("Uqc750_450", New System.Data.DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, true)
            Me.Constraints.Add(uniqueConstraint1)
        End Sub
        
        Public ReadOnly Property FLAGColumn As System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        
        Public ReadOnly Property DatVarColumn As System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        
        Public ReadOnly Property OraVarColumn As System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        Public ReadOnly Property FlagEditColumn As System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreColumn As System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property
        
        Public ReadOnly Property ChiaveCustomColumn As System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        
        Public ReadOnly Property CalcoloColumn As System.Data.DataColumn
            Get
                Return Me.dcCalcolo
            End Get
        End Property
        
        Public ReadOnly Property I_CodRegColumn As System.Data.DataColumn
            Get
                Return Me.dcI_CodReg
            End Get
        End Property
        
        Public ReadOnly Property I_DesReg_IrapColumn As System.Data.DataColumn
            Get
                Return Me.dcI_DesReg_Irap
            End Get
        End Property
        
        Public ReadOnly Property I_TotImpRid_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_TotImpRid_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_CreIrapColumn As System.Data.DataColumn
            Get
                Return Me.dcI_CreIrap
            End Get
        End Property
        
        Public ReadOnly Property I_CalcCredIRAPColumn As System.Data.DataColumn
            Get
                Return Me.dcI_CalcCredIRAP
            End Get
        End Property
        
        Public ReadOnly Property I_CreDimAccColumn As System.Data.DataColumn
            Get
                Return Me.dcI_CreDimAcc
            End Get
        End Property
        
        Public ReadOnly Property I_FlagCalcAcc_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_FlagCalcAcc_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_ImpAcconto_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_ImpAcconto_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_AccTot_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_AccTot_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_IAccDov_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_IAccDov_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_IAccVers_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_IAccVers_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_IIAccDov_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_IIAccDov_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_IIAccVers_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_IIAccVers_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_CredUtil_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_CredUtil_Rid
            End Get
        End Property
        
        Public ReadOnly Property Q_CreIRESDaRXColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_CreIRESDaRX
            End Get
        End Property
        
        Public ReadOnly Property Q_CalcCredIRESColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_CalcCredIRES
            End Get
        End Property
        
        Public ReadOnly Property Q_CreDimAccColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_CreDimAcc
            End Get
        End Property
        
        Public ReadOnly Property Q_CalcAccontiColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_CalcAcconti
            End Get
        End Property
        
        Public ReadOnly Property Q_ImpostaColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_Imposta
            End Get
        End Property
        
        Public ReadOnly Property Q_AccTotColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_AccTot
            End Get
        End Property
        
        Public ReadOnly Property Q_IAccDovColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_IAccDov
            End Get
        End Property
        
        Public ReadOnly Property Q_IIAccDovColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_IIAccDov
            End Get
        End Property
        
        Public ReadOnly Property Q_IAccDaVersColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_IAccDaVers
            End Get
        End Property
        
        Public ReadOnly Property Q_IIAccDaVersColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_IIAccDaVers
            End Get
        End Property
        
        Public ReadOnly Property Q_CredUtilColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_CredUtil
            End Get
        End Property
        
        Public ReadOnly Property I_DaVersareColumn As System.Data.DataColumn
            Get
                Return Me.dcI_DaVersare
            End Get
        End Property
        
        Public ReadOnly Property Q_DaVersareColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_DaVersare
            End Get
        End Property
        
        Public ReadOnly Property IIAccDL124_CalcColumn As System.Data.DataColumn
            Get
                Return Me.dcIIAccDL124_Calc
            End Get
        End Property
        
        Public ReadOnly Property IIAccDL124Column As System.Data.DataColumn
            Get
                Return Me.dcIIAccDL124
            End Get
        End Property
        
        Public ReadOnly Property W2_CreIRESDaRXColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_CreIRESDaRX
            End Get
        End Property
        
        Public ReadOnly Property W2_CalcCredIRESColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_CalcCredIRES
            End Get
        End Property
        
        Public ReadOnly Property W2_CreDimAccColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_CreDimAcc
            End Get
        End Property
        
        Public ReadOnly Property W2_Calc_AccColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_Calc_Acc
            End Get
        End Property
        
        Public ReadOnly Property W2_ImpostaColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_Imposta
            End Get
        End Property
        
        Public ReadOnly Property W2_AccTotColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_AccTot
            End Get
        End Property
        
        Public ReadOnly Property W2_IAccColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_IAcc
            End Get
        End Property
        
        Public ReadOnly Property W2_IAccDaVersColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_IAccDaVers
            End Get
        End Property
        
        Public ReadOnly Property W2_IIAccColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_IIAcc
            End Get
        End Property
        
        Public ReadOnly Property W2_IIAccDaVersColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_IIAccDaVers
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_450
    Inherits DataSetBase
    
    Partial Public Class _750_450Row
        Inherits DataRowBase
        
        Private dt750_450 As _750_450DataTable
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_AccTot() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_AccTotColumn), Me.dt750_450.W2_AccTotColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_AccTotColumn), value, Me.dt750_450.W2_AccTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_AccTot(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_AccTotColumn), Me.dt750_450.W2_AccTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_IAcc() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IAccColumn), Me.dt750_450.W2_IAccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_IAccColumn), value, Me.dt750_450.W2_IAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IAcc(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IAccColumn), Me.dt750_450.W2_IAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_IAccDaVers() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IAccDaVersColumn), Me.dt750_450.W2_IAccDaVersColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_IAccDaVersColumn), value, Me.dt750_450.W2_IAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IAccDaVers(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IAccDaVersColumn), Me.dt750_450.W2_IAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_IIAcc() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccColumn), Me.dt750_450.W2_IIAccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_IIAccColumn), value, Me.dt750_450.W2_IIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IIAcc(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccColumn), Me.dt750_450.W2_IIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_IIAccDaVers() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccDaVersColumn), Me.dt750_450.W2_IIAccDaVersColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_IIAccDaVersColumn), value, Me.dt750_450.W2_IIAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IIAccDaVers(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccDaVersColumn), Me.dt750_450.W2_IIAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_IrpCre() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IrpCreColumn), Me.dt750_450.W2_IrpCreColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_IrpCreColumn), value, Me.dt750_450.W2_IrpCreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IrpCre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IrpCreColumn), Me.dt750_450.W2_IrpCreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_CreIRESDaRX() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_450.W_CreIRESDaRXColumn), Me.dt750_450.W_CreIRESDaRXColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_CreIRESDaRXColumn), value, Me.dt750_450.W_CreIRESDaRXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_CreIRESDaRX(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_450.W_CreIRESDaRXColumn), Me.dt750_450.W_CreIRESDaRXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_CalcCredIRES() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_450.W_CalcCredIRESColumn), Me.dt750_450.W_CalcCredIRESColumn.ColumnName)
            End Get
            Set
                Dim s = value.ToString
                
                If "0|1|2".Contains(s) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W_CalcCredIRES della tabella 750_450", value.ToString))
                    Exit Property
                End If
                
                MyBase.SetField(Me.Item(Me.dt750_450.W_CalcCredIRESColumn), value, Me.dt750_450.W_CalcCredIRESColumn.ColumnName)
            End Set
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_CreDimAcc() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_450.W_CreDimAccColumn), Me.dt750_450.W_CreDimAccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_CreDimAccColumn), value, Me.dt750_450.W_CreDimAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_CreDimAcc(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_450.W_CreDimAccColumn), Me.dt750_450.W_CreDimAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_Calc_Acc() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_450.W_Calc_AccColumn), Me.dt750_450.W_Calc_AccColumn.ColumnName)
            End Get
            Set
                Dim s = value.ToString
                
                If "0|1|2|3|4".Contains(s) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W_Calc_Acc della tabella 750_450", value.ToString))
                    Exit Property
                End If
                
                MyBase.SetField(Me.Item(Me.dt750_450.W_Calc_AccColumn), value, Me.dt750_450.W_Calc_AccColumn.ColumnName)
            End Set
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_Imposta() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_450.W_ImpostaColumn), Me.dt750_450.W_ImpostaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_ImpostaColumn), value, Me.dt750_450.W_ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_Imposta(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_450.W_ImpostaColumn), Me.dt750_450.W_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_AccTot() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_AccTotColumn), Me.dt750_450.W_AccTotColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_AccTotColumn), value, Me.dt750_450.W_AccTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_AccTot(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_AccTotColumn), Me.dt750_450.W_AccTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_IAcc() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IAccColumn), Me.dt750_450.W_IAccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_IAccColumn), value, Me.dt750_450.W_IAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IAcc(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IAccColumn), Me.dt750_450.W_IAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_IAccDaVers() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IAccDaVersColumn), Me.dt750_450.W_IAccDaVersColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_IAccDaVersColumn), value, Me.dt750_450.W_IAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IAccDaVers(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IAccDaVersColumn), Me.dt750_450.W_IAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_IIAcc() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IIAccColumn), Me.dt750_450.W_IIAccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_IIAccColumn), value, Me.dt750_450.W_IIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IIAcc(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IIAccColumn), Me.dt750_450.W_IIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_IIAccDaVers() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IIAccDaVersColumn), Me.dt750_450.W_IIAccDaVersColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_IIAccDaVersColumn), value, Me.dt750_450.W_IIAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IIAccDaVers(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IIAccDaVersColumn), Me.dt750_450.W_IIAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_IrpCre() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IrpCreColumn), Me.dt750_450.W_IrpCreColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_IrpCreColumn), value, Me.dt750_450.W_IrpCreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IrpCre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IrpCreColumn), Me.dt750_450.W_IrpCreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_DaVersare() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_DaVersareColumn), Me.dt750_450.W2_DaVersareColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_DaVersareColumn), value, Me.dt750_450.W2_DaVersareColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_DaVersare(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_DaVersareColumn), Me.dt750_450.W2_DaVersareColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_DaVersare() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_DaVersareColumn), Me.dt750_450.W_DaVersareColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_DaVersareColumn), value, Me.dt750_450.W_DaVersareColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_DaVersare(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_DaVersareColumn), Me.dt750_450.W_DaVersareColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property I_IAccVers_Rid_Vers() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_450.I_IAccVers_Rid_VersColumn), Me.dt750_450.I_IAccVers_Rid_VersColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.I_IAccVers_Rid_VersColumn), value, Me.dt750_450.I_IAccVers_Rid_VersColumn.ColumnName)
            End Set
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property I_Ridetermina_I() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_450.I_Ridetermina_IColumn), Me.dt750_450.I_Ridetermina_IColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.I_Ridetermina_IColumn), value, Me.dt750_450.I_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property I_Ridetermina() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_450.I_RideterminaColumn), Me.dt750_450.I_RideterminaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.I_RideterminaColumn), value, Me.dt750_450.I_RideterminaColumn.ColumnName)
            End Set
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property I_AccRid() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.I_AccRidColumn), Me.dt750_450.I_AccRidColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.I_AccRidColumn), value, Me.dt750_450.I_AccRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_AccRid(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.I_AccRidColumn), Me.dt750_450.I_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
