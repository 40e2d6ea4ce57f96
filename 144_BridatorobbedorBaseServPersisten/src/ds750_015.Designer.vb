Option Explicit On
Option Strict Off

Partial Public Class ds750_015
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_015Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_015 As _750_015DataTable

        Public Overloads ReadOnly Property E8c1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E8c1Column), dt750_015.E8c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E8 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E8Column), dt750_015.E8Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E8Column), value, dt750_015.E8Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E8(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E8Column), dt750_015.E8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E9 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E9Column), dt750_015.E9Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E9Column), value, dt750_015.E9Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E9(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E9Column), dt750_015.E9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E10Altre As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E10AltreColumn), dt750_015.E10AltreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E10AltreColumn), value, dt750_015.E10AltreColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E10Altre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E10AltreColumn), dt750_015.E10AltreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E10SpeDed As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E10SpeDedColumn), dt750_015.E10SpeDedColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E10SpeDedColumn), value, dt750_015.E10SpeDedColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E10SpeDed(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E10SpeDedColumn), dt750_015.E10SpeDedColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E10Amm As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E10AmmColumn), dt750_015.E10AmmColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E10AmmColumn), value, dt750_015.E10AmmColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E10Amm(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E10AmmColumn), dt750_015.E10AmmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E10SpeDedFlag As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_015.E10SpeDedFlagColumn), dt750_015.E10SpeDedFlagColumn.ColumnName)
            End Get
            Set(value As Short)
                MyBase.SetField(Of Short)(MyBase.Item(dt750_015.E10SpeDedFlagColumn), value, dt750_015.E10SpeDedFlagColumn.ColumnName)
            End Set
        End Property

        Public Overloads Property E10 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E10Column), dt750_015.E10Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E10Column), value, dt750_015.E10Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E10(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E10Column), dt750_015.E10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E11CoCoCo As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E11CoCoCoColumn), dt750_015.E11CoCoCoColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E11CoCoCoColumn), value, dt750_015.E11CoCoCoColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E11CoCoCo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E11CoCoCoColumn), dt750_015.E11CoCoCoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E11 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E11Column), dt750_015.E11Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E11Column), value, dt750_015.E11Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E11(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E11Column), dt750_015.E11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E12DiCui As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E12DiCuiColumn), dt750_015.E12DiCuiColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E12DiCuiColumn), value, dt750_015.E12DiCuiColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E12DiCui(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E12DiCuiColumn), dt750_015.E12DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E12 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E12Column), dt750_015.E12Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E12Column), value, dt750_015.E12Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E12(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E12Column), dt750_015.E12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E13 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E13Column), dt750_015.E13Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E13Column), value, dt750_015.E13Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E13(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E13Column), dt750_015.E13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E14 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E14Column), dt750_015.E14Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E14Column), value, dt750_015.E14Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E14(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E14Column), dt750_015.E14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E15Altre As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E15AltreColumn), dt750_015.E15AltreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E15AltreColumn), value, dt750_015.E15AltreColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E15Altre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E15AltreColumn), dt750_015.E15AltreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E15AltreCalc As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E15AltreCalcColumn), dt750_015.E15AltreCalcColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E15AltreCalcColumn), value, dt750_015.E15AltreCalcColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E15AltreCalc(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E15AltreCalcColumn), dt750_015.E15AltreCalcColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E15c1 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E15c1Column), dt750_015.E15c1Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E15c1Column), value, dt750_015.E15c1Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E15c1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E15c1Column), dt750_015.E15c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E15c2 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E15c2Column), dt750_015.E15c2Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E15c2Column), value, dt750_015.E15c2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E15c2(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E15c2Column), dt750_015.E15c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E15c3 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E15c3Column), dt750_015.E15c3Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E15c3Column), value, dt750_015.E15c3Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E15c3(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E15c3Column), dt750_015.E15c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E16Alb As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E16AlbColumn), dt750_015.E16AlbColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E16AlbColumn), value, dt750_015.E16AlbColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E16Alb(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E16AlbColumn), dt750_015.E16AlbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E16 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E16Column), dt750_015.E16Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E16Column), value, dt750_015.E16Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E16(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E16Column), dt750_015.E16Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E16Altre As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E16AltreColumn), dt750_015.E16AltreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E16AltreColumn), value, dt750_015.E16AltreColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E16Altre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E16AltreColumn), dt750_015.E16AltreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E16_Ded As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E16_DedColumn), dt750_015.E16_DedColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E16_DedColumn), value, dt750_015.E16_DedColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E16_Ded(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E16_DedColumn), dt750_015.E16_DedColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E17NumIns_RO_II As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E17NumIns_RO_IIColumn), dt750_015.E17NumIns_RO_IIColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E17NumIns_RO_IIColumn), value, dt750_015.E17NumIns_RO_IIColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property E17NumIns_RO_II(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E17NumIns_RO_IIColumn), dt750_015.E17NumIns_RO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property E17 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_015.E17Column), dt750_015.E17Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dt750_015.E17Column), value, dt750_015.E17Column.ColumnName)
            End Set
        End Property

    End Class

End Class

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

Partial Public Class ds750_015
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_015Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Overloads Property C_22_24() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_22_24Column), Me.dt750_015.C_22_24Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_22_24Column), value, Me.dt750_015.C_22_24Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_22_24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_22_24Column), Me.dt750_015.C_22_24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_22_25() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_22_25Column), Me.dt750_015.C_22_25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_22_25Column), value, Me.dt750_015.C_22_25Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_22_25(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_22_25Column), Me.dt750_015.C_22_25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_22_26() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_22_26Column), Me.dt750_015.C_22_26Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_22_26Column), value, Me.dt750_015.C_22_26Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_22_26(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_22_26Column), Me.dt750_015.C_22_26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_23_23() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_23Column), Me.dt750_015.C_23_23Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_23_23Column), value, Me.dt750_015.C_23_23Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_23_23(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_23Column), Me.dt750_015.C_23_23Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_23_24() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_24Column), Me.dt750_015.C_23_24Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_23_24Column), value, Me.dt750_015.C_23_24Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_23_24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_24Column), Me.dt750_015.C_23_24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_23_25() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_25Column), Me.dt750_015.C_23_25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_23_25Column), value, Me.dt750_015.C_23_25Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_23_25(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_25Column), Me.dt750_015.C_23_25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_23_26() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_26Column), Me.dt750_015.C_23_26Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_23_26Column), value, Me.dt750_015.C_23_26Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_23_26(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_26Column), Me.dt750_015.C_23_26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_23_27() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_27Column), Me.dt750_015.C_23_27Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_23_27Column), value, Me.dt750_015.C_23_27Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_23_27(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_23_27Column), Me.dt750_015.C_23_27Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_24_24() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_24Column), Me.dt750_015.C_24_24Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_24_24Column), value, Me.dt750_015.C_24_24Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_24_24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_24Column), Me.dt750_015.C_24_24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_24_25() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_25Column), Me.dt750_015.C_24_25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_24_25Column), value, Me.dt750_015.C_24_25Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_24_25(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_25Column), Me.dt750_015.C_24_25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_24_26() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_26Column), Me.dt750_015.C_24_26Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_24_26Column), value, Me.dt750_015.C_24_26Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_24_26(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_26Column), Me.dt750_015.C_24_26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_24_27() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_27Column), Me.dt750_015.C_24_27Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_24_27Column), value, Me.dt750_015.C_24_27Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_24_27(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_27Column), Me.dt750_015.C_24_27Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_24_28() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_28Column), Me.dt750_015.C_24_28Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_24_28Column), value, Me.dt750_015.C_24_28Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_24_28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_24_28Column), Me.dt750_015.C_24_28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_Tot_23() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_23Column), Me.dt750_015.C_Tot_23Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Tot_23Column), value, Me.dt750_015.C_Tot_23Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_Tot_23(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_23Column), Me.dt750_015.C_Tot_23Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_Tot_24() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_24Column), Me.dt750_015.C_Tot_24Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Tot_24Column), value, Me.dt750_015.C_Tot_24Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_Tot_24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_24Column), Me.dt750_015.C_Tot_24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_Tot_25() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_25Column), Me.dt750_015.C_Tot_25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Tot_25Column), value, Me.dt750_015.C_Tot_25Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_Tot_25(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_25Column), Me.dt750_015.C_Tot_25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_Tot_26() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_26Column), Me.dt750_015.C_Tot_26Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Tot_26Column), value, Me.dt750_015.C_Tot_26Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_Tot_26(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_26Column), Me.dt750_015.C_Tot_26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_Tot_27() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_27Column), Me.dt750_015.C_Tot_27Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Tot_27Column), value, Me.dt750_015.C_Tot_27Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_Tot_27(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_27Column), Me.dt750_015.C_Tot_27Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property C_Tot_28() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_28Column), Me.dt750_015.C_Tot_28Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Tot_28Column), value, Me.dt750_015.C_Tot_28Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property C_Tot_28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_015.C_Tot_28Column), Me.dt750_015.C_Tot_28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C_Annota1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_015.C_Annota1Column), Me.dt750_015.C_Annota1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Annota1Column), value, Me.dt750_015.C_Annota1Column.ColumnName)
            End Set
        End Property
        
        Public Property C_Annota2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_015.C_Annota2Column), Me.dt750_015.C_Annota2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.C_Annota2Column), value, Me.dt750_015.C_Annota2Column.ColumnName)
            End Set
        End Property
        
        Public Overloads Property H_ValBeniStr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_015.H_ValBeniStrColumn), Me.dt750_015.H_ValBeniStrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.H_ValBeniStrColumn), value, Me.dt750_015.H_ValBeniStrColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property H_ValBeniStr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_015.H_ValBeniStrColumn), Me.dt750_015.H_ValBeniStrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EsenteIva() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_015.EsenteIvaColumn), Me.dt750_015.EsenteIvaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.EsenteIvaColumn), value, Me.dt750_015.EsenteIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads Property VolAff() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_015.VolAffColumn), Me.dt750_015.VolAffColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_015.VolAffColumn), value, Me.dt750_015.VolAffColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property VolAff(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_015.VolAffColumn), Me.dt750_015.VolAffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
