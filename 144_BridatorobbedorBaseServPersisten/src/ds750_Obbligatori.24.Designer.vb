Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class _750_034DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property PratoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrato
            End Get
        End Property
        
        Public ReadOnly Property W2_CalcCredIRESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcW2_CalcCredIRES
            End Get
        End Property
        
        Public ReadOnly Property W_CalcCredIRESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcW_CalcCredIRES
            End Get
        End Property
        
        Public ReadOnly Property W8_CalcCredIRESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcW8_CalcCredIRES
            End Get
        End Property
        
        Public ReadOnly Property TipoCalcoloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoCalcolo
            End Get
        End Property
        
        Public ReadOnly Property Calc_RavvAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_RavvAcc
            End Get
        End Property
        
        Public ReadOnly Property IAccIrap_PrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIAccIrap_Prec
            End Get
        End Property
        
        Public ReadOnly Property IIAccIrap_PrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIIAccIrap_Prec
            End Get
        End Property
        
        Public ReadOnly Property IAccIrapVers_PrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIAccIrapVers_Prec
            End Get
        End Property
        
        Public ReadOnly Property IIAccIrapVers_PrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIIAccIrapVers_Prec
            End Get
        End Property
        
        Public ReadOnly Property IAccIrap_RicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIAccIrap_Ric
            End Get
        End Property
        
        Public ReadOnly Property IIAccIrap_RicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIIAccIrap_Ric
            End Get
        End Property
        
        Public ReadOnly Property R_IAccIrap_PrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcR_IAccIrap_Prec
            End Get
        End Property
        
        Public ReadOnly Property R_IIAccIrap_PrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcR_IIAccIrap_Prec
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ96Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ96
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q96Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q96
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q97Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q97
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q92Min3_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q92Min3_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q92Sup3_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q92Sup3_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q92Sup3_6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q92Sup3_6
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q93Min3_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q93Min3_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q93Sup3_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q93Sup3_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q93Sup3_6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q93Sup3_6
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q14_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q14_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q14_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q14_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q14_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q14_4
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q14_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q14_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q19_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q19_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q19_2RidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q19_2Rid
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q19_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q19_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q19_3RidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q19_3Rid
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q24_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q24_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q24_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q24_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_RM_3NovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_RM_3Nov
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_RM_2GiuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_RM_2Giu
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_RM_3GiuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_RM_3Giu
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_RT105Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_RT105
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_RT107Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_RT107
            End Get
        End Property
        
        Public ReadOnly Property ImpAdegEsIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpAdegEsIni
            End Get
        End Property
        
        Public ReadOnly Property X20DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX20Debito
            End Get
        End Property
        
        Public ReadOnly Property X20CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX20Cred
            End Get
        End Property
        
        Public ReadOnly Property X20EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX20Ecc
            End Get
        End Property
        
        Public ReadOnly Property X20RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX20Rimb
            End Get
        End Property
        
        Public ReadOnly Property X20CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX20Comp
            End Get
        End Property
        
        Public ReadOnly Property ImpCriptoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpCripto
            End Get
        End Property
        
        Public ReadOnly Property Acc1CriptoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1Cripto
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q14_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q19_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q19_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q19_2RidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q19_2Rid
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q24_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q24_2
            End Get
        End Property
        
        Public ReadOnly Property DaVers23_RM_Nov_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDaVers23_RM_Nov_2
            End Get
        End Property
        
        Public ReadOnly Property DaVers23_RT105_Nov_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDaVers23_RT105_Nov_2
            End Get
        End Property
        
        Public ReadOnly Property DaVers23_RT107_Set_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDaVers23_RT107_Set_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q92_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q92_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q92_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q92_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q93_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q93_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q93_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q93_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q92_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q92_4
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q93_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q93_4
            End Get
        End Property
        
        Public ReadOnly Property X19DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX19Debito
            End Get
        End Property
        
        Public ReadOnly Property X19EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX19Ecc
            End Get
        End Property
        
        Public ReadOnly Property X19RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX19Rimb
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumArcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_034Row
            Get
                Return CType(Me.Rows(index),_750_034Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _750_034DataTable = CType(MyBase.Clone,_750_034DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_034Row() As _750_034Row
            Return CType(Me.NewRow,_750_034Row)
        End Function
        
        Public Sub Remove_750_034Row(ByVal row As _750_034Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_034Row(ByVal row As _750_034Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _750_034Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_750_034Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_034Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}),_750_034Row)
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_034 As _750_034DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_034 = CType(Me.Table,_750_034DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Dim columnFlag As Global.System.Data.DataColumn = Me.dt750_034.FLAGColumn
                Dim objFlag As Object = Me(columnFlag)
                Dim result As String = MyBase.GetFieldString(objFlag, Me.dt750_034.FLAGColumn.ColumnName)
                Me(columnFlag) = objFlag
                Return result
            End Get
            Set
                Dim columnFlag As Global.System.Data.DataColumn = Me.dt750_034.FLAGColumn
                Dim objFlag As Object = Me(columnFlag)
                MyBase.SetField(objFlag, value, Me.dt750_034.FLAGColumn.ColumnName)
                Me(columnFlag) = objFlag
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Dim columnDatVar As Global.System.Data.DataColumn = Me.dt750_034.DatVarColumn
                Dim objDatVar As Object = Me(columnDatVar)
                Dim result As String = MyBase.GetFieldString(objDatVar, Me.dt750_034.DatVarColumn.ColumnName)
                Me(columnDatVar) = objDatVar
                Return result
            End Get
            Set
                Dim columnDatVar As Global.System.Data.DataColumn = Me.dt750_034.DatVarColumn
                Dim objDatVar As Object = Me(columnDatVar)
                MyBase.SetField(objDatVar, value, Me.dt750_034.DatVarColumn.ColumnName)
                Me(columnDatVar) = objDatVar
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Dim columnOraVar As Global.System.Data.DataColumn = Me.dt750_034.OraVarColumn
                Dim objOraVar As Object = Me(columnOraVar)
                Dim result As String = MyBase.GetFieldString(objOraVar, Me.dt750_034.OraVarColumn.ColumnName)
                Me(columnOraVar) = objOraVar
                Return result
            End Get
            Set
                Dim columnOraVar As Global.System.Data.DataColumn = Me.dt750_034.OraVarColumn
                Dim objOraVar As Object = Me(columnOraVar)
                MyBase.SetField(objOraVar, value, Me.dt750_034.OraVarColumn.ColumnName)
                Me(columnOraVar) = objOraVar
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Dim columnFlagEdit As Global.System.Data.DataColumn = Me.dt750_034.FlagEditColumn
                Dim objFlagEdit As Object = Me(columnFlagEdit)
                Dim result As String = MyBase.GetFieldString(objFlagEdit, Me.dt750_034.FlagEditColumn.ColumnName)
                Me(columnFlagEdit) = objFlagEdit
                Return result
            End Get
            Set
                Dim columnFlagEdit As Global.System.Data.DataColumn = Me.dt750_034.FlagEditColumn
                Dim objFlagEdit As Object = Me(columnFlagEdit)
                MyBase.SetField(objFlagEdit, value, Me.dt750_034.FlagEditColumn.ColumnName)
                Me(columnFlagEdit) = objFlagEdit
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                Dim columnChiavePadre As Global.System.Data.DataColumn = Me.dt750_034.ChiavePadreColumn
                Dim objChiavePadre As Object = Me(columnChiavePadre)
                Dim result As String = MyBase.GetFieldString(objChiavePadre, Me.dt750_034.ChiavePadreColumn.ColumnName)
                Me(columnChiavePadre) = objChiavePadre
                Return result
            End Get
            Set
                Dim columnChiavePadre As Global.System.Data.DataColumn = Me.dt750_034.ChiavePadreColumn
                Dim objChiavePadre As Object = Me(columnChiavePadre)
                MyBase.SetField(objChiavePadre, value, Me.dt750_034.ChiavePadreColumn.ColumnName)
                Me(columnChiavePadre) = objChiavePadre
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Dim columnChiaveCustom As Global.System.Data.DataColumn = Me.dt750_034.ChiaveCustomColumn
                Dim objChiaveCustom As Object = Me(columnChiaveCustom)
                Dim result As String = MyBase.GetFieldString(objChiaveCustom, Me.dt750_034.ChiaveCustomColumn.ColumnName)
                Me(columnChiaveCustom) = objChiaveCustom
                Return result
            End Get
            Set
                Dim columnChiaveCustom As Global.System.Data.DataColumn = Me.dt750_034.ChiaveCustomColumn
                Dim objChiaveCustom As Object = Me(columnChiaveCustom)
                MyBase.SetField(objChiaveCustom, value, Me.dt750_034.ChiaveCustomColumn.ColumnName)
                Me(columnChiaveCustom) = objChiaveCustom
            End Set
        End Property
        
        Public Property Calc_X() As Short
            Get
                Dim columnCalc_X As Global.System.Data.DataColumn = Me.dt750_034.Calc_XColumn
                Dim objCalc_X As Object = Me(columnCalc_X)
                Dim result As Short = MyBase.GetFieldShort(objCalc_X, Me.dt750_034.Calc_XColumn.ColumnName)
                Me(columnCalc_X) = objCalc_X
                Return result
            End Get
            Set
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_X della tabella 750_034", value.ToString))
                    Return
                End If
                Dim columnCalc_X As Global.System.Data.DataColumn = Me.dt750_034.Calc_XColumn
                Dim objCalc_X As Object = Me(columnCalc_X)
                MyBase.SetField(objCalc_X, value, Me.dt750_034.Calc_XColumn.ColumnName)
                Me(columnCalc_X) = objCalc_X
            End Set
        End Property
        
        Public Property ForzaQuadro() As String
            Get
                Dim columnForzaQuadro As Global.System.Data.DataColumn = Me.dt750_034.ForzaQuadroColumn
                Dim objForzaQuadro As Object = Me(columnForzaQuadro)
                Dim result As String = MyBase.GetFieldString(objForzaQuadro, Me.dt750_034.ForzaQuadroColumn.ColumnName)
                Me(columnForzaQuadro) = objForzaQuadro
                Return result
            End Get
            Set
                Dim columnForzaQuadro As Global.System.Data.DataColumn = Me.dt750_034.ForzaQuadroColumn
                Dim objForzaQuadro As Object = Me(columnForzaQuadro)
                MyBase.SetField(objForzaQuadro, value, Me.dt750_034.ForzaQuadroColumn.ColumnName)
                Me(columnForzaQuadro) = objForzaQuadro
            End Set
        End Property
        
        Public Property IniUtiCre() As String
            Get
                Dim columnIniUtiCre As Global.System.Data.DataColumn = Me.dt750_034.IniUtiCreColumn
                Dim objIniUtiCre As Object = Me(columnIniUtiCre)
                Dim result As String = MyBase.GetFieldString(objIniUtiCre, Me.dt750_034.IniUtiCreColumn.ColumnName)
                Me(columnIniUtiCre) = objIniUtiCre
                Return result
            End Get
            Set
                Dim columnIniUtiCre As Global.System.Data.DataColumn = Me.dt750_034.IniUtiCreColumn
                Dim objIniUtiCre As Object = Me(columnIniUtiCre)
                MyBase.SetField(objIniUtiCre, value, Me.dt750_034.IniUtiCreColumn.ColumnName)
                Me(columnIniUtiCre) = objIniUtiCre
            End Set
        End Property
        
        Public Property X1_DI() As Long
            Get
                Dim columnX1_DI As Global.System.Data.DataColumn = Me.dt750_034.X1_DIColumn
                Dim objX1_DI As Object = Me(columnX1_DI)
                Dim result As Long = MyBase.GetFieldlong(objX1_DI, Me.dt750_034.X1_DIColumn.ColumnName, False)
                Me(columnX1_DI) = objX1_DI
                Return result
            End Get
            Set
                Dim columnX1_DI As Global.System.Data.DataColumn = Me.dt750_034.X1_DIColumn
                Dim objX1_DI As Object = Me(columnX1_DI)
                MyBase.SetField(objX1_DI, value, Me.dt750_034.X1_DIColumn.ColumnName)
                Me(columnX1_DI) = objX1_DI
            End Set
        End Property
        
        Public ReadOnly Property X1_DI(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1_DI As Global.System.Data.DataColumn = Me.dt750_034.X1_DIColumn
                Dim objX1_DI As Object = Me(columnX1_DI)
                Dim result As Long = MyBase.GetFieldlong(objX1_DI, Me.dt750_034.X1_DIColumn.ColumnName, bolNegative)
                Me(columnX1_DI) = objX1_DI
                Return result
            End Get
        End Property
        
        Public Property X1_DaRT() As Long
            Get
                Dim columnX1_DaRT As Global.System.Data.DataColumn = Me.dt750_034.X1_DaRTColumn
                Dim objX1_DaRT As Object = Me(columnX1_DaRT)
                Dim result As Long = MyBase.GetFieldlong(objX1_DaRT, Me.dt750_034.X1_DaRTColumn.ColumnName, False)
                Me(columnX1_DaRT) = objX1_DaRT
                Return result
            End Get
            Set
                Dim columnX1_DaRT As Global.System.Data.DataColumn = Me.dt750_034.X1_DaRTColumn
                Dim objX1_DaRT As Object = Me(columnX1_DaRT)
                MyBase.SetField(objX1_DaRT, value, Me.dt750_034.X1_DaRTColumn.ColumnName)
                Me(columnX1_DaRT) = objX1_DaRT
            End Set
        End Property
        
        Public ReadOnly Property X1_DaRT(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1_DaRT As Global.System.Data.DataColumn = Me.dt750_034.X1_DaRTColumn
                Dim objX1_DaRT As Object = Me(columnX1_DaRT)
                Dim result As Long = MyBase.GetFieldlong(objX1_DaRT, Me.dt750_034.X1_DaRTColumn.ColumnName, bolNegative)
                Me(columnX1_DaRT) = objX1_DaRT
                Return result
            End Get
        End Property
        
        Public Property X1Debito() As Long
            Get
                Dim columnX1Debito As Global.System.Data.DataColumn = Me.dt750_034.X1DebitoColumn
                Dim objX1Debito As Object = Me(columnX1Debito)
                Dim result As Long = MyBase.GetFieldlong(objX1Debito, Me.dt750_034.X1DebitoColumn.ColumnName, False)
                Me(columnX1Debito) = objX1Debito
                Return result
            End Get
            Set
                Dim columnX1Debito As Global.System.Data.DataColumn = Me.dt750_034.X1DebitoColumn
                Dim objX1Debito As Object = Me(columnX1Debito)
                MyBase.SetField(objX1Debito, value, Me.dt750_034.X1DebitoColumn.ColumnName)
                Me(columnX1Debito) = objX1Debito
            End Set
        End Property
        
        Public ReadOnly Property X1Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1Debito As Global.System.Data.DataColumn = Me.dt750_034.X1DebitoColumn
                Dim objX1Debito As Object = Me(columnX1Debito)
                Dim result As Long = MyBase.GetFieldlong(objX1Debito, Me.dt750_034.X1DebitoColumn.ColumnName, bolNegative)
                Me(columnX1Debito) = objX1Debito
                Return result
            End Get
        End Property
        
        Public Property X1Cred() As Long
            Get
                Dim columnX1Cred As Global.System.Data.DataColumn = Me.dt750_034.X1CredColumn
                Dim objX1Cred As Object = Me(columnX1Cred)
                Dim result As Long = MyBase.GetFieldlong(objX1Cred, Me.dt750_034.X1CredColumn.ColumnName, False)
                Me(columnX1Cred) = objX1Cred
                Return result
            End Get
            Set
                Dim columnX1Cred As Global.System.Data.DataColumn = Me.dt750_034.X1CredColumn
                Dim objX1Cred As Object = Me(columnX1Cred)
                MyBase.SetField(objX1Cred, value, Me.dt750_034.X1CredColumn.ColumnName)
                Me(columnX1Cred) = objX1Cred
            End Set
        End Property
        
        Public ReadOnly Property X1Cred(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1Cred As Global.System.Data.DataColumn = Me.dt750_034.X1CredColumn
                Dim objX1Cred As Object = Me(columnX1Cred)
                Dim result As Long = MyBase.GetFieldlong(objX1Cred, Me.dt750_034.X1CredColumn.ColumnName, bolNegative)
                Me(columnX1Cred) = objX1Cred
                Return result
            End Get
        End Property
        
        Public Property X1Ecc() As Long
            Get
                Dim columnX1Ecc As Global.System.Data.DataColumn = Me.dt750_034.X1EccColumn
                Dim objX1Ecc As Object = Me(columnX1Ecc)
                Dim result As Long = MyBase.GetFieldlong(objX1Ecc, Me.dt750_034.X1EccColumn.ColumnName, False)
                Me(columnX1Ecc) = objX1Ecc
                Return result
            End Get
            Set
                Dim columnX1Ecc As Global.System.Data.DataColumn = Me.dt750_034.X1EccColumn
                Dim objX1Ecc As Object = Me(columnX1Ecc)
                MyBase.SetField(objX1Ecc, value, Me.dt750_034.X1EccColumn.ColumnName)
                Me(columnX1Ecc) = objX1Ecc
            End Set
        End Property
        
        Public ReadOnly Property X1Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1Ecc As Global.System.Data.DataColumn = Me.dt750_034.X1EccColumn
                Dim objX1Ecc As Object = Me(columnX1Ecc)
                Dim result As Long = MyBase.GetFieldlong(objX1Ecc, Me.dt750_034.X1EccColumn.ColumnName, bolNegative)
                Me(columnX1Ecc) = objX1Ecc
                Return result
            End Get
        End Property
        
        Public Property X1Rimb() As Long
            Get
                Dim columnX1Rimb As Global.System.Data.DataColumn = Me.dt750_034.X1RimbColumn
                Dim objX1Rimb As Object = Me(columnX1Rimb)
                Dim result As Long = MyBase.GetFieldlong(objX1Rimb, Me.dt750_034.X1RimbColumn.ColumnName, False)
                Me(columnX1Rimb) = objX1Rimb
                Return result
            End Get
            Set
                Dim columnX1Rimb As Global.System.Data.DataColumn = Me.dt750_034.X1RimbColumn
                Dim objX1Rimb As Object = Me(columnX1Rimb)
                MyBase.SetField(objX1Rimb, value, Me.dt750_034.X1RimbColumn.ColumnName)
                Me(columnX1Rimb) = objX1Rimb
            End Set
        End Property
        
        Public ReadOnly Property X1Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1Rimb As Global.System.Data.DataColumn = Me.dt750_034.X1RimbColumn
                Dim objX1Rimb As Object = Me(columnX1Rimb)
                Dim result As Long = MyBase.GetFieldlong(objX1Rimb, Me.dt750_034.X1RimbColumn.ColumnName, bolNegative)
                Me(columnX1Rimb) = objX1Rimb
                Return result
            End Get
        End Property
        
        Public Property X1Comp() As Long
            Get
                Dim columnX1Comp As Global.System.Data.DataColumn = Me.dt750_034.X1CompColumn
                Dim objX1Comp As Object = Me(columnX1Comp)
                Dim result As Long = MyBase.GetFieldlong(objX1Comp, Me.dt750_034.X1CompColumn.ColumnName, False)
                Me(columnX1Comp) = objX1Comp
                Return result
            End Get
            Set
                Dim columnX1Comp As Global.System.Data.DataColumn = Me.dt750_034.X1CompColumn
                Dim objX1Comp As Object = Me(columnX1Comp)
                MyBase.SetField(objX1Comp, value, Me.dt750_034.X1CompColumn.ColumnName)
                Me(columnX1Comp) = objX1Comp
            End Set
        End Property
        
        Public ReadOnly Property X1Comp(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1Comp As Global.System.Data.DataColumn = Me.dt750_034.X1CompColumn
                Dim objX1Comp As Object = Me(columnX1Comp)
                Dim result As Long = MyBase.GetFieldlong(objX1Comp, Me.dt750_034.X1CompColumn.ColumnName, bolNegative)
                Me(columnX1Comp) = objX1Comp
                Return result
            End Get
        End Property
        
        Public Property X2Debito() As Long
            Get
                Dim columnX2Debito As Global.System.Data.DataColumn = Me.dt750_034.X2DebitoColumn
                Dim objX2Debito As Object = Me(columnX2Debito)
                Dim result As Long = MyBase.GetFieldlong(objX2Debito, Me.dt750_034.X2DebitoColumn.ColumnName, False)
                Me(columnX2Debito) = objX2Debito
                Return result
            End Get
            Set
                Dim columnX2Debito As Global.System.Data.DataColumn = Me.dt750_034.X2DebitoColumn
                Dim objX2Debito As Object = Me(columnX2Debito)
                MyBase.SetField(objX2Debito, value, Me.dt750_034.X2DebitoColumn.ColumnName)
                Me(columnX2Debito) = objX2Debito
            End Set
        End Property
        
        Public ReadOnly Property X2Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX2Debito As Global.System.Data.DataColumn = Me.dt750_034.X2DebitoColumn
                Dim objX2Debito As Object = Me(columnX2Debito)
                Dim result As Long = MyBase.GetFieldlong(objX2Debito, Me.dt750_034.X2DebitoColumn.ColumnName, bolNegative)
                Me(columnX2Debito) = objX2Debito
                Return result
            End Get
        End Property
        
        Public Property X2Cred() As Long
            Get
                Dim columnX2Cred As Global.System.Data.DataColumn = Me.dt750_034.X2CredColumn
                Dim objX2Cred As Object = Me(columnX2Cred)
                Dim result As Long = MyBase.GetFieldlong(objX2Cred, Me.dt750_034.X2CredColumn.ColumnName, False)
                Me(columnX2Cred) = objX2Cred
                Return result
            End Get
            Set
                Dim columnX2Cred As Global.System.Data.DataColumn = Me.dt750_034.X2CredColumn
                Dim objX2Cred As Object = Me(columnX2Cred)
                MyBase.SetField(objX2Cred, value, Me.dt750_034.X2CredColumn.ColumnName)
                Me(columnX2Cred) = objX2Cred
            End Set
        End Property
        
        Public ReadOnly Property X2Cred(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX2Cred As Global.System.Data.DataColumn = Me.dt750_034.X2CredColumn
                Dim objX2Cred As Object = Me(columnX2Cred)
                Dim result As Long = MyBase.GetFieldlong(objX2Cred, Me.dt750_034.X2CredColumn.ColumnName, bolNegative)
                Me(columnX2Cred) = objX2Cred
                Return result
            End Get
        End Property
        
        Public Property X2Ecc() As Long
            Get
                Dim columnX2Ecc As Global.System.Data.DataColumn = Me.dt750_034.X2EccColumn
                Dim objX2Ecc As Object = Me(columnX2Ecc)
                Dim result As Long = MyBase.GetFieldlong(objX2Ecc, Me.dt750_034.X2EccColumn.ColumnName, False)
                Me(columnX2Ecc) = objX2Ecc
                Return result
            End Get
            Set
                Dim columnX2Ecc As Global.System.Data.DataColumn = Me.dt750_034.X2EccColumn
                Dim objX2Ecc As Object = Me(columnX2Ecc)
                MyBase.SetField(objX2Ecc, value, Me.dt750_034.X2EccColumn.ColumnName)
                Me(columnX2Ecc) = objX2Ecc
            End Set
        End Property
        
    End Class
    
End Class
