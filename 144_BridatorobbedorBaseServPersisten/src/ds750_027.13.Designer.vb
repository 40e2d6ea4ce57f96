Option Strict Off
Option Explicit On

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property R1_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R1_ImpEstPrecColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R1_ImpEstPrecColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R1_ImpEstPrecColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R1_UtiDistr() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R1_UtiDistrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R1_UtiDistrColumn.ColumnName, False)
                Me(Me.dt750_027.R1_UtiDistrColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R1_UtiDistrColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R1_UtiDistrColumn.ColumnName)
                Me(Me.dt750_027.R1_UtiDistrColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R1_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R1_UtiDistrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R1_UtiDistrColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R1_UtiDistrColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R1_Imposta() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R1_ImpostaColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R1_ImpostaColumn.ColumnName, False)
                Me(Me.dt750_027.R1_ImpostaColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R1_ImpostaColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R1_ImpostaColumn.ColumnName)
                Me(Me.dt750_027.R1_ImpostaColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R1_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R1_ImpostaColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R1_ImpostaColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R1_ImpostaColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R1_QuaRif() As Short
            Get
                Dim value As Object = Me(Me.dt750_027.R1_QuaRifColumn)
                Dim fd As Short = MyBase.GetFieldShort(value, Me.dt750_027.R1_QuaRifColumn.ColumnName)
                Me(Me.dt750_027.R1_QuaRifColumn) = value
                Return fd
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R1_QuaRif della tabella 750_027", value.ToString))
                else
                    Dim fieldValue As Object = Me(Me.dt750_027.R1_QuaRifColumn)
                    MyBase.SetField(fieldValue, value, Me.dt750_027.R1_QuaRifColumn.ColumnName)
                    Me(Me.dt750_027.R1_QuaRifColumn) = fieldValue
                end If
            End Set
        End Property
        
        Public Property R2_CodFisCont() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R2_CodFisContColumn)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R2_CodFisContColumn.ColumnName)
                Me(Me.dt750_027.R2_CodFisContColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_CodFisContColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_CodFisContColumn.ColumnName)
                Me(Me.dt750_027.R2_CodFisContColumn) = fieldValue
            End Set
        End Property
        
        Public Property R2_Denom1() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R2_Denom1Column)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R2_Denom1Column.ColumnName)
                Me(Me.dt750_027.R2_Denom1Column) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_Denom1Column)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_Denom1Column.ColumnName)
                Me(Me.dt750_027.R2_Denom1Column) = fieldValue
            End Set
        End Property
        
        Public Property R2_SoggNoRes() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R2_SoggNoResColumn)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R2_SoggNoResColumn.ColumnName)
                Me(Me.dt750_027.R2_SoggNoResColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_SoggNoResColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_SoggNoResColumn.ColumnName)
                Me(Me.dt750_027.R2_SoggNoResColumn) = fieldValue
            End Set
        End Property
        
        Public Property R2_Reddito() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_RedditoColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_RedditoColumn.ColumnName, False)
                Me(Me.dt750_027.R2_RedditoColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_RedditoColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_RedditoColumn.ColumnName)
                Me(Me.dt750_027.R2_RedditoColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R2_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_RedditoColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_RedditoColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R2_RedditoColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R2_ImpEstCorr() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_ImpEstCorrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_ImpEstCorrColumn.ColumnName, False)
                Me(Me.dt750_027.R2_ImpEstCorrColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_ImpEstCorrColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_ImpEstCorrColumn.ColumnName)
                Me(Me.dt750_027.R2_ImpEstCorrColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R2_ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_ImpEstCorrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_ImpEstCorrColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R2_ImpEstCorrColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R2_ImpEstPrec() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_ImpEstPrecColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_ImpEstPrecColumn.ColumnName, False)
                Me(Me.dt750_027.R2_ImpEstPrecColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_ImpEstPrecColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_ImpEstPrecColumn.ColumnName)
                Me(Me.dt750_027.R2_ImpEstPrecColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R2_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_ImpEstPrecColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_ImpEstPrecColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R2_ImpEstPrecColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R2_UtiDistr() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_UtiDistrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_UtiDistrColumn.ColumnName, False)
                Me(Me.dt750_027.R2_UtiDistrColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_UtiDistrColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_UtiDistrColumn.ColumnName)
                Me(Me.dt750_027.R2_UtiDistrColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R2_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_UtiDistrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_UtiDistrColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R2_UtiDistrColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R2_Imposta() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_ImpostaColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_ImpostaColumn.ColumnName, False)
                Me(Me.dt750_027.R2_ImpostaColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_ImpostaColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_ImpostaColumn.ColumnName)
                Me(Me.dt750_027.R2_ImpostaColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R2_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_ImpostaColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_ImpostaColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R2_ImpostaColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R2_QuaRif() As Short
            Get
                Dim value As Object = Me(Me.dt750_027.R2_QuaRifColumn)
                Dim fd As Short = MyBase.GetFieldShort(value, Me.dt750_027.R2_QuaRifColumn.ColumnName)
                Me(Me.dt750_027.R2_QuaRifColumn) = value
                Return fd
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R2_QuaRif della tabella 750_027", value.ToString))
                else
                    Dim fieldValue As Object = Me(Me.dt750_027.R2_QuaRifColumn)
                    MyBase.SetField(fieldValue, value, Me.dt750_027.R2_QuaRifColumn.ColumnName)
                    Me(Me.dt750_027.R2_QuaRifColumn) = fieldValue
                end If
            End Set
        End Property
        
        Public Property R3_CodFisCont() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R3_CodFisContColumn)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R3_CodFisContColumn.ColumnName)
                Me(Me.dt750_027.R3_CodFisContColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_CodFisContColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_CodFisContColumn.ColumnName)
                Me(Me.dt750_027.R3_CodFisContColumn) = fieldValue
            End Set
        End Property
        
        Public Property R3_Denom1() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R3_Denom1Column)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R3_Denom1Column.ColumnName)
                Me(Me.dt750_027.R3_Denom1Column) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_Denom1Column)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_Denom1Column.ColumnName)
                Me(Me.dt750_027.R3_Denom1Column) = fieldValue
            End Set
        End Property
        
        Public Property R3_SoggNoRes() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R3_SoggNoResColumn)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R3_SoggNoResColumn.ColumnName)
                Me(Me.dt750_027.R3_SoggNoResColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_SoggNoResColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_SoggNoResColumn.ColumnName)
                Me(Me.dt750_027.R3_SoggNoResColumn) = fieldValue
            End Set
        End Property
        
        Public Property R3_Reddito() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_RedditoColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_RedditoColumn.ColumnName, False)
                Me(Me.dt750_027.R3_RedditoColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_RedditoColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_RedditoColumn.ColumnName)
                Me(Me.dt750_027.R3_RedditoColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R3_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_RedditoColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_RedditoColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R3_RedditoColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R3_ImpEstCorr() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_ImpEstCorrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_ImpEstCorrColumn.ColumnName, False)
                Me(Me.dt750_027.R3_ImpEstCorrColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_ImpEstCorrColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_ImpEstCorrColumn.ColumnName)
                Me(Me.dt750_027.R3_ImpEstCorrColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R3_ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_ImpEstCorrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_ImpEstCorrColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R3_ImpEstCorrColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R3_ImpEstPrec() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_ImpEstPrecColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_ImpEstPrecColumn.ColumnName, False)
                Me(Me.dt750_027.R3_ImpEstPrecColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_ImpEstPrecColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_ImpEstPrecColumn.ColumnName)
                Me(Me.dt750_027.R3_ImpEstPrecColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R3_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_ImpEstPrecColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_ImpEstPrecColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R3_ImpEstPrecColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R3_UtiDistr() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_UtiDistrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_UtiDistrColumn.ColumnName, False)
                Me(Me.dt750_027.R3_UtiDistrColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_UtiDistrColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_UtiDistrColumn.ColumnName)
                Me(Me.dt750_027.R3_UtiDistrColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R3_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_UtiDistrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_UtiDistrColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R3_UtiDistrColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R3_Imposta() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_ImpostaColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_ImpostaColumn.ColumnName, False)
                Me(Me.dt750_027.R3_ImpostaColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_ImpostaColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_ImpostaColumn.ColumnName)
                Me(Me.dt750_027.R3_ImpostaColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R3_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_ImpostaColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_ImpostaColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R3_ImpostaColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R3_QuaRif() As Short
            Get
                Dim value As Object = Me(Me.dt750_027.R3_QuaRifColumn)
                Dim fd As Short = MyBase.GetFieldShort(value, Me.dt750_027.R3_QuaRifColumn.ColumnName)
                Me(Me.dt750_027.R3_QuaRifColumn) = value
                Return fd
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R3_QuaRif della tabella 750_027", value.ToString))
                else
                    Dim fieldValue As Object = Me(Me.dt750_027.R3_QuaRifColumn)
                    MyBase.SetField(fieldValue, value, Me.dt750_027.R3_QuaRifColumn.ColumnName)
                    Me(Me.dt750_027.R3_QuaRifColumn) = fieldValue
                end If
            End Set
        End Property
        
        Public Property R4_CodFisCont() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R4_CodFisContColumn)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R4_CodFisContColumn.ColumnName)
                Me(Me.dt750_027.R4_CodFisContColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R4_CodFisContColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R4_CodFisContColumn.ColumnName)
                Me(Me.dt750_027.R4_CodFisContColumn) = fieldValue
            End Set
        End Property
        
        Public Property R4_Denom1() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R4_Denom1Column)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R4_Denom1Column.ColumnName)
                Me(Me.dt750_027.R4_Denom1Column) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R4_Denom1Column)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R4_Denom1Column.ColumnName)
                Me(Me.dt750_027.R4_Denom1Column) = fieldValue
            End Set
        End Property
        
        Public Property R4_SoggNoRes() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R4_SoggNoResColumn)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R4_SoggNoResColumn.ColumnName)
                Me(Me.dt750_027.R4_SoggNoResColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R4_SoggNoResColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R4_SoggNoResColumn.ColumnName)
                Me(Me.dt750_027.R4_SoggNoResColumn) = fieldValue
            End Set
        End Property
        
        Public Property R4_Reddito() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R4_RedditoColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R4_RedditoColumn.ColumnName, False)
                Me(Me.dt750_027.R4_RedditoColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R4_RedditoColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R4_RedditoColumn.ColumnName)
                Me(Me.dt750_027.R4_RedditoColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R4_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R4_RedditoColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R4_RedditoColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R4_RedditoColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R4_ImpEstCorr() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R4_ImpEstCorrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R4_ImpEstCorrColumn.ColumnName, False)
                Me(Me.dt750_027.R4_ImpEstCorrColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R4_ImpEstCorrColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R4_ImpEstCorrColumn.ColumnName)
                Me(Me.dt750_027.R4_ImpEstCorrColumn) = fieldValue
            End Set
        End Property
        
    End Class
    
End Class
