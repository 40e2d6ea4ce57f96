Option Strict Off
Option Explicit On

Partial Public Class ds750_089
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_089DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property C_TerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Ter
            End Get
        End Property
        
        Public ReadOnly Property C_FraTerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraTer
            End Get
        End Property
        
        Public ReadOnly Property C_Num_FabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_Fab
            End Get
        End Property
        
        Public ReadOnly Property C_FabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Fab
            End Get
        End Property
        
        Public ReadOnly Property C_FraFabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraFab
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RH
            End Get
        End Property
        
        Public ReadOnly Property C_RHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RH
            End Get
        End Property
        
        Public ReadOnly Property C_FraRHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRH
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RL
            End Get
        End Property
        
        Public ReadOnly Property C_RLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RL
            End Get
        End Property
        
        Public ReadOnly Property C_FraRLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRL
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RM
            End Get
        End Property
        
        Public ReadOnly Property C_RMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RM
            End Get
        End Property
        
        Public ReadOnly Property C_FraRMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRM
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RO_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RO_I
            End Get
        End Property
        
        Public ReadOnly Property C_RO_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RO_I
            End Get
        End Property
        
        Public ReadOnly Property C_FraRO_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRO_I
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RO_IIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RO_II
            End Get
        End Property
        
        Public ReadOnly Property C_RO_IIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RO_II
            End Get
        End Property
        
        Public ReadOnly Property C_FraRO_IIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRO_II
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RW
            End Get
        End Property
        
        Public ReadOnly Property C_RWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RW
            End Get
        End Property
        
        Public ReadOnly Property C_FraRWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRW
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RP
            End Get
        End Property
        
        Public ReadOnly Property C_RPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RP
            End Get
        End Property
        
        Public ReadOnly Property C_FraRPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRP
            End Get
        End Property
        
        Public ReadOnly Property C_TotaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Totale
            End Get
        End Property
        
        Public ReadOnly Property D_ACNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_ACNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_ACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_AC
            End Get
        End Property
        
        Public ReadOnly Property D_DINumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_DINumMod
            End Get
        End Property
        
        Public ReadOnly Property D_DIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_DI
            End Get
        End Property
        
        Public ReadOnly Property D_FCNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_FCNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_FCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_FC
            End Get
        End Property
        
        Public ReadOnly Property D_IQNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_IQNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_IQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_IQ
            End Get
        End Property
        
        Public ReadOnly Property D_IRNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_IRNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_IRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_IR
            End Get
        End Property
        
        Public ReadOnly Property D_ISNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_ISNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_ISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_IS
            End Get
        End Property
        
        Public ReadOnly Property D_OPNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_OPNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_OPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_OP
            End Get
        End Property
        
        Public ReadOnly Property D_RANumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RANumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RA
            End Get
        End Property
        
        Public ReadOnly Property D_RBNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RBNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RB
            End Get
        End Property
        
        Public ReadOnly Property D_RDNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RDNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RD
            End Get
        End Property
        
        Public ReadOnly Property D_RENumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RENumMod
            End Get
        End Property
        
        Public ReadOnly Property D_REColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RE
            End Get
        End Property
        
        Public ReadOnly Property D_RFNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RFNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RF
            End Get
        End Property
        
        Public ReadOnly Property D_RGNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RGNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RG
            End Get
        End Property
        
        Public ReadOnly Property D_RHNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RHNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RH
            End Get
        End Property
        
        Public ReadOnly Property D_RJNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RJNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RJ
            End Get
        End Property
        
        Public ReadOnly Property D_RLNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RLNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RL
            End Get
        End Property
        
        Public ReadOnly Property D_RMNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RMNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RM
            End Get
        End Property
        
        Public ReadOnly Property D_RNNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RNNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RN
            End Get
        End Property
        
        Public ReadOnly Property D_RONumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RONumMod
            End Get
        End Property
        
        Public ReadOnly Property D_ROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RO
            End Get
        End Property
        
        Public ReadOnly Property D_RPNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RPNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RP
            End Get
        End Property
        
        Public ReadOnly Property D_RQNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RQNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RQ
            End Get
        End Property
        
        Public ReadOnly Property D_RSNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RSNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RS
            End Get
        End Property
        
        Public ReadOnly Property D_RTNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RTNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RT
            End Get
        End Property
        
        Public ReadOnly Property D_RUNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RUNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RU
            End Get
        End Property
        
        Public ReadOnly Property D_RVNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RVNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RV
            End Get
        End Property
        
        Public ReadOnly Property D_RWNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RWNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RW
            End Get
        End Property
        
        Public ReadOnly Property D_RXNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RXNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RX
            End Get
        End Property
        
        Public ReadOnly Property D_TRNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_TRNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_TRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_TR
            End Get
        End Property
        
        Public ReadOnly Property D_VONumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_VONumMod
            End Get
        End Property
        
        Public ReadOnly Property D_VOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_VO
            End Get
        End Property
        
        Public ReadOnly Property D_StudiNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_StudiNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_StudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_Studi
            End Get
        End Property
        
        Public ReadOnly Property D_TotaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_Totale
            End Get
        End Property
        
        Public ReadOnly Property E_TotCompPosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_TotCompPos
            End Get
        End Property
        
        Public ReadOnly Property E_PercColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_Perc
            End Get
        End Property
        
        Public ReadOnly Property E_MinimoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_Minimo
            End Get
        End Property
        
        Public ReadOnly Property E_MassimoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_Massimo
            End Get
        End Property
        
        Public ReadOnly Property E_CalTotaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_CalTotale
            End Get
        End Property
        
        Public ReadOnly Property E_TotaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_Totale
            End Get
        End Property
        
        Public ReadOnly Property CalcTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTot
            End Get
        End Property
        
        Public ReadOnly Property MaxCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMaxComp
            End Get
        End Property
        
        Public ReadOnly Property Comp_AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_A
            End Get
        End Property
        
        Public ReadOnly Property Comp_BColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_B
            End Get
        End Property
        
        Public ReadOnly Property Comp_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_C
            End Get
        End Property
        
        Public ReadOnly Property Comp_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_D
            End Get
        End Property
        
        Public ReadOnly Property Comp_EColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_E
            End Get
        End Property
        
        Public ReadOnly Property CompensoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompenso
            End Get
        End Property
        
        Public ReadOnly Property PagatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPagato
            End Get
        End Property
        
        Public ReadOnly Property A_CriptoIAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcA_CriptoIAcc
            End Get
        End Property
        
        Public ReadOnly Property A_CriptoIIAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcA_CriptoIIAcc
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
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_089Row
            Get
                Return CType(Me.Rows(index),_750_089Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _750_089DataTable = CType(MyBase.Clone,_750_089DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_089Row() As _750_089Row
            Return CType(Me.NewRow,_750_089Row)
        End Function
        
        Public Sub Remove_750_089Row(ByVal row As _750_089Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Overloads Sub Add_750_089Row(ByVal row As _750_089Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _750_089Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_750_089Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_089Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}),_750_089Row)
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_089Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_089 As _750_089DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_089 = CType(Me.Table,_750_089DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.FLAGColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.FLAGColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.FLAGColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.FLAGColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.DatVarColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.DatVarColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.DatVarColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.DatVarColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.OraVarColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.OraVarColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.OraVarColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.OraVarColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.FlagEditColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.FlagEditColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.FlagEditColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.FlagEditColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ChiavePadreColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.ChiavePadreColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ChiavePadreColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.ChiavePadreColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ChiaveCustomColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.ChiaveCustomColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ChiaveCustomColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.ChiaveCustomColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property Calcolo() As Short
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CalcoloColumn
                value = Me(arrayIndex)
                Dim returnvalue As Short = Me.GetFieldShort(value, Me.dt750_089.CalcoloColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim strAmmessi As String
                strAmmessi = "0|1|2"
                If(strAmmessi.Contains(value.ToString) = false)Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_089", value.ToString))
                    Exit Property
                End If

                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CalcoloColumn
                Dim value1 As Object = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.CalcoloColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property ForzaQuadro() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ForzaQuadroColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.ForzaQuadroColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ForzaQuadroColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.ForzaQuadroColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property CodComp() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CodCompColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.CodCompColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CodCompColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.CodCompColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property Scaricato() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ScaricatoColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.ScaricatoColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ScaricatoColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.ScaricatoColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property CompensoPrec() As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CompensoPrecColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.CompensoPrecColumn.ColumnName, false)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CompensoPrecColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.CompensoPrecColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public ReadOnly Property CompensoPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CompensoPrecColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.CompensoPrecColumn.ColumnName, bolNegative)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
        End Property
        
        Public Property A_Base() As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_BaseColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_BaseColumn.ColumnName, false)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_BaseColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.A_BaseColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public ReadOnly Property A_Base(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_BaseColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_BaseColumn.ColumnName, bolNegative)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
        End Property
        
        Public Property A_NumTotQuaComp() As Short
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_NumTotQuaCompColumn
                value = Me(arrayIndex)
                Dim returnvalue As Short = Me.GetFieldShort(value, Me.dt750_089.A_NumTotQuaCompColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_NumTotQuaCompColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.A_NumTotQuaCompColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property A_Tariffa() As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_TariffaColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_TariffaColumn.ColumnName, false)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_TariffaColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.A_TariffaColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public ReadOnly Property A_Tariffa(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_TariffaColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_TariffaColumn.ColumnName, bolNegative)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
        End Property
        
        Public Property A_Compenso() As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_CompensoColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_CompensoColumn.ColumnName, false)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_CompensoColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.A_CompensoColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public ReadOnly Property A_Compenso(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_CompensoColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_CompensoColumn.ColumnName, bolNegative)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
        End Property
        
        Public Property A_QuoFissa_Studi() As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_QuoFissa_StudiColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_QuoFissa_StudiColumn.ColumnName, false)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_QuoFissa_StudiColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.A_QuoFissa_StudiColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public ReadOnly Property A_QuoFissa_Studi(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_QuoFissa_StudiColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_QuoFissa_StudiColumn.ColumnName, bolNegative)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
        End Property
        
        Public Property A_ImpQuoInvioDicRed() As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_ImpQuoInvioDicRedColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_ImpQuoInvioDicRedColumn.ColumnName, false)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_ImpQuoInvioDicRedColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.A_ImpQuoInvioDicRedColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
    End Class
    
End Class
