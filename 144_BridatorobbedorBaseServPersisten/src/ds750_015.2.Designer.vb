Option Strict Off
Option Explicit On

Partial Public Class ds750_015
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_015Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Annota6() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_015.Annota6Column), Me.dt750_015.Annota6Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.Annota6Column), value, Me.dt750_015.Annota6Column.ColumnName)
            End Set
        End Property
        
        Public Property C_GGPeriodo_18() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_015.C_GGPeriodo_18Column), Me.dt750_015.C_GGPeriodo_18Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_GGPeriodo_18Column), value, Me.dt750_015.C_GGPeriodo_18Column.ColumnName)
            End Set
        End Property
        
        Public Property C_GGAnnoSol_18() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_015.C_GGAnnoSol_18Column), Me.dt750_015.C_GGAnnoSol_18Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_GGAnnoSol_18Column), value, Me.dt750_015.C_GGAnnoSol_18Column.ColumnName)
            End Set
        End Property
        
        Public Property C_GGPeriodo_19() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_015.C_GGPeriodo_19Column), Me.dt750_015.C_GGPeriodo_19Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_GGPeriodo_19Column), value, Me.dt750_015.C_GGPeriodo_19Column.ColumnName)
            End Set
        End Property
        
        Public Property C_GGAnnoSol_19() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_015.C_GGAnnoSol_19Column), Me.dt750_015.C_GGAnnoSol_19Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_GGAnnoSol_19Column), value, Me.dt750_015.C_GGAnnoSol_19Column.ColumnName)
            End Set
        End Property
        
        Public Property C_GGPeriodo_20() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_015.C_GGPeriodo_20Column), Me.dt750_015.C_GGPeriodo_20Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_GGPeriodo_20Column), value, Me.dt750_015.C_GGPeriodo_20Column.ColumnName)
            End Set
        End Property
        
        Public Property C_GGAnnoSol_20() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_015.C_GGAnnoSol_20Column), Me.dt750_015.C_GGAnnoSol_20Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_GGAnnoSol_20Column), value, Me.dt750_015.C_GGAnnoSol_20Column.ColumnName)
            End Set
        End Property
        
        Public Property C_GGPeriodo_21() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_015.C_GGPeriodo_21Column), Me.dt750_015.C_GGPeriodo_21Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_GGPeriodo_21Column), value, Me.dt750_015.C_GGPeriodo_21Column.ColumnName)
            End Set
        End Property
        
        Public Property C_GGAnnoSol_21() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_015.C_GGAnnoSol_21Column), Me.dt750_015.C_GGAnnoSol_21Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_GGAnnoSol_21Column), value, Me.dt750_015.C_GGAnnoSol_21Column.ColumnName)
            End Set
        End Property
        
        Public Property C_GGPeriodo_22() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_015.C_GGPeriodo_22Column), Me.dt750_015.C_GGPeriodo_22Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_GGPeriodo_22Column), value, Me.dt750_015.C_GGPeriodo_22Column.ColumnName)
            End Set
        End Property
        
        Public Property C_GGAnnoSol_22() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_015.C_GGAnnoSol_22Column), Me.dt750_015.C_GGAnnoSol_22Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_GGAnnoSol_22Column), value, Me.dt750_015.C_GGAnnoSol_22Column.ColumnName)
            End Set
        End Property
        
        Public Property C_GGPeriodo_23() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_015.C_GGPeriodo_23Column), Me.dt750_015.C_GGPeriodo_23Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_GGPeriodo_23Column), value, Me.dt750_015.C_GGPeriodo_23Column.ColumnName)
            End Set
        End Property
        
        Public Property C_GGAnnoSol_23() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_015.C_GGAnnoSol_23Column), Me.dt750_015.C_GGAnnoSol_23Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_GGAnnoSol_23Column), value, Me.dt750_015.C_GGAnnoSol_23Column.ColumnName)
            End Set
        End Property
        
        Public Property C_Cos5_18() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Cos5_18Column), Me.dt750_015.C_Cos5_18Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Cos5_18Column), value, Me.dt750_015.C_Cos5_18Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Cos5_18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Cos5_18Column), Me.dt750_015.C_Cos5_18Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Spe5_18() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Spe5_18Column), Me.dt750_015.C_Spe5_18Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Spe5_18Column), value, Me.dt750_015.C_Spe5_18Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Spe5_18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Spe5_18Column), Me.dt750_015.C_Spe5_18Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Ded5_18() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Ded5_18Column), Me.dt750_015.C_Ded5_18Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Ded5_18Column), value, Me.dt750_015.C_Ded5_18Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Ded5_18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Ded5_18Column), Me.dt750_015.C_Ded5_18Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Res5_18() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Res5_18Column), Me.dt750_015.C_Res5_18Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Res5_18Column), value, Me.dt750_015.C_Res5_18Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Res5_18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Res5_18Column), Me.dt750_015.C_Res5_18Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Cos5_19() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Cos5_19Column), Me.dt750_015.C_Cos5_19Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Cos5_19Column), value, Me.dt750_015.C_Cos5_19Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Cos5_19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Cos5_19Column), Me.dt750_015.C_Cos5_19Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Spe5_19() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Spe5_19Column), Me.dt750_015.C_Spe5_19Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Spe5_19Column), value, Me.dt750_015.C_Spe5_19Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Spe5_19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Spe5_19Column), Me.dt750_015.C_Spe5_19Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Ded5_19() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Ded5_19Column), Me.dt750_015.C_Ded5_19Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Ded5_19Column), value, Me.dt750_015.C_Ded5_19Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Ded5_19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Ded5_19Column), Me.dt750_015.C_Ded5_19Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Res5_19() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Res5_19Column), Me.dt750_015.C_Res5_19Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Res5_19Column), value, Me.dt750_015.C_Res5_19Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Res5_19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Res5_19Column), Me.dt750_015.C_Res5_19Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Cos5_20() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Cos5_20Column), Me.dt750_015.C_Cos5_20Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Cos5_20Column), value, Me.dt750_015.C_Cos5_20Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Cos5_20(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Cos5_20Column), Me.dt750_015.C_Cos5_20Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Spe5_20() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Spe5_20Column), Me.dt750_015.C_Spe5_20Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Spe5_20Column), value, Me.dt750_015.C_Spe5_20Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Spe5_20(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Spe5_20Column), Me.dt750_015.C_Spe5_20Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Ded5_20() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Ded5_20Column), Me.dt750_015.C_Ded5_20Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Ded5_20Column), value, Me.dt750_015.C_Ded5_20Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Ded5_20(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Ded5_20Column), Me.dt750_015.C_Ded5_20Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Res5_20() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Res5_20Column), Me.dt750_015.C_Res5_20Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Res5_20Column), value, Me.dt750_015.C_Res5_20Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Res5_20(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Res5_20Column), Me.dt750_015.C_Res5_20Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Cos5_21() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Cos5_21Column), Me.dt750_015.C_Cos5_21Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Cos5_21Column), value, Me.dt750_015.C_Cos5_21Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Cos5_21(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Cos5_21Column), Me.dt750_015.C_Cos5_21Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Spe5_21() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Spe5_21Column), Me.dt750_015.C_Spe5_21Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Spe5_21Column), value, Me.dt750_015.C_Spe5_21Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C_Spe5_21(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Spe5_21Column), Me.dt750_015.C_Spe5_21Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
