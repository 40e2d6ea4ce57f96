Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase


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
