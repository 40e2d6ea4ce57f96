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
