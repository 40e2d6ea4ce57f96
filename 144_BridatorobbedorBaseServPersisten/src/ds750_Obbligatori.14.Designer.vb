Option Strict Off
Option Explicit On


Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property R1_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R1_ImpEstPrecColumn), Me.dt750_027.R1_ImpEstPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_UtiDistr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R1_UtiDistrColumn), Me.dt750_027.R1_UtiDistrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R1_UtiDistrColumn), value, Me.dt750_027.R1_UtiDistrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R1_UtiDistrColumn), Me.dt750_027.R1_UtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_Imposta() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R1_ImpostaColumn), Me.dt750_027.R1_ImpostaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R1_ImpostaColumn), value, Me.dt750_027.R1_ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R1_ImpostaColumn), Me.dt750_027.R1_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_QuaRif() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.R1_QuaRifColumn), Me.dt750_027.R1_QuaRifColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R1_QuaRif della tabella 750_027", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_027.R1_QuaRifColumn), value, Me.dt750_027.R1_QuaRifColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property R2_CodFisCont() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R2_CodFisContColumn), Me.dt750_027.R2_CodFisContColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_CodFisContColumn), value, Me.dt750_027.R2_CodFisContColumn.ColumnName)
            End Set
        End Property
        
        Public Property R2_Denom1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R2_Denom1Column), Me.dt750_027.R2_Denom1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_Denom1Column), value, Me.dt750_027.R2_Denom1Column.ColumnName)
            End Set
        End Property
        
        Public Property R2_SoggNoRes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R2_SoggNoResColumn), Me.dt750_027.R2_SoggNoResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_SoggNoResColumn), value, Me.dt750_027.R2_SoggNoResColumn.ColumnName)
            End Set
        End Property
        
        Public Property R2_Reddito() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_RedditoColumn), Me.dt750_027.R2_RedditoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_RedditoColumn), value, Me.dt750_027.R2_RedditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_RedditoColumn), Me.dt750_027.R2_RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_ImpEstCorr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_ImpEstCorrColumn), Me.dt750_027.R2_ImpEstCorrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_ImpEstCorrColumn), value, Me.dt750_027.R2_ImpEstCorrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_ImpEstCorrColumn), Me.dt750_027.R2_ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_ImpEstPrec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_ImpEstPrecColumn), Me.dt750_027.R2_ImpEstPrecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_ImpEstPrecColumn), value, Me.dt750_027.R2_ImpEstPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_ImpEstPrecColumn), Me.dt750_027.R2_ImpEstPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_UtiDistr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_UtiDistrColumn), Me.dt750_027.R2_UtiDistrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_UtiDistrColumn), value, Me.dt750_027.R2_UtiDistrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_UtiDistrColumn), Me.dt750_027.R2_UtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_Imposta() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_ImpostaColumn), Me.dt750_027.R2_ImpostaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_ImpostaColumn), value, Me.dt750_027.R2_ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_ImpostaColumn), Me.dt750_027.R2_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_QuaRif() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.R2_QuaRifColumn), Me.dt750_027.R2_QuaRifColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R2_QuaRif della tabella 750_027", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_027.R2_QuaRifColumn), value, Me.dt750_027.R2_QuaRifColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property R3_CodFisCont() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R3_CodFisContColumn), Me.dt750_027.R3_CodFisContColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_CodFisContColumn), value, Me.dt750_027.R3_CodFisContColumn.ColumnName)
            End Set
        End Property
        
        Public Property R3_Denom1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R3_Denom1Column), Me.dt750_027.R3_Denom1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_Denom1Column), value, Me.dt750_027.R3_Denom1Column.ColumnName)
            End Set
        End Property
        
        Public Property R3_SoggNoRes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R3_SoggNoResColumn), Me.dt750_027.R3_SoggNoResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_SoggNoResColumn), value, Me.dt750_027.R3_SoggNoResColumn.ColumnName)
            End Set
        End Property
        
        Public Property R3_Reddito() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_RedditoColumn), Me.dt750_027.R3_RedditoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_RedditoColumn), value, Me.dt750_027.R3_RedditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_RedditoColumn), Me.dt750_027.R3_RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_ImpEstCorr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_ImpEstCorrColumn), Me.dt750_027.R3_ImpEstCorrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_ImpEstCorrColumn), value, Me.dt750_027.R3_ImpEstCorrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_ImpEstCorrColumn), Me.dt750_027.R3_ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_ImpEstPrec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_ImpEstPrecColumn), Me.dt750_027.R3_ImpEstPrecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_ImpEstPrecColumn), value, Me.dt750_027.R3_ImpEstPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_ImpEstPrecColumn), Me.dt750_027.R3_ImpEstPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_UtiDistr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_UtiDistrColumn), Me.dt750_027.R3_UtiDistrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_UtiDistrColumn), value, Me.dt750_027.R3_UtiDistrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_UtiDistrColumn), Me.dt750_027.R3_UtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_Imposta() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_ImpostaColumn), Me.dt750_027.R3_ImpostaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_ImpostaColumn), value, Me.dt750_027.R3_ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_ImpostaColumn), Me.dt750_027.R3_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_QuaRif() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.R3_QuaRifColumn), Me.dt750_027.R3_QuaRifColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R3_QuaRif della tabella 750_027", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_027.R3_QuaRifColumn), value, Me.dt750_027.R3_QuaRifColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property R4_CodFisCont() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R4_CodFisContColumn), Me.dt750_027.R4_CodFisContColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_CodFisContColumn), value, Me.dt750_027.R4_CodFisContColumn.ColumnName)
            End Set
        End Property
        
        Public Property R4_Denom1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R4_Denom1Column), Me.dt750_027.R4_Denom1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_Denom1Column), value, Me.dt750_027.R4_Denom1Column.ColumnName)
            End Set
        End Property
        
        Public Property R4_SoggNoRes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R4_SoggNoResColumn), Me.dt750_027.R4_SoggNoResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_SoggNoResColumn), value, Me.dt750_027.R4_SoggNoResColumn.ColumnName)
            End Set
        End Property
        
        Public Property R4_Reddito() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_RedditoColumn), Me.dt750_027.R4_RedditoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_RedditoColumn), value, Me.dt750_027.R4_RedditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_RedditoColumn), Me.dt750_027.R4_RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_ImpEstCorr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_ImpEstCorrColumn), Me.dt750_027.R4_ImpEstCorrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_ImpEstCorrColumn), value, Me.dt750_027.R4_ImpEstCorrColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
