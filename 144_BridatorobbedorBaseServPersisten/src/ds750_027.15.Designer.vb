Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property N21_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N21_IresColumn), Me.dt750_027.N21_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N21_IresColumn), value, Me.dt750_027.N21_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N21_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N21_IresColumn), Me.dt750_027.N21_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RF_Z_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_Z_IresColumn), Me.dt750_027.RF_Z_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.RF_Z_IresColumn), value, Me.dt750_027.RF_Z_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RF_Z_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_Z_IresColumn), Me.dt750_027.RF_Z_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RG_Z_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_Z_IresColumn), Me.dt750_027.RG_Z_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.RG_Z_IresColumn), value, Me.dt750_027.RG_Z_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RG_Z_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_Z_IresColumn), Me.dt750_027.RG_Z_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RH11_Z_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH11_Z_IresColumn), Me.dt750_027.RH11_Z_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.RH11_Z_IresColumn), value, Me.dt750_027.RH11_Z_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RH11_Z_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH11_Z_IresColumn), Me.dt750_027.RH11_Z_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8DaRH_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N8DaRH_IresColumn), Me.dt750_027.N8DaRH_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N8DaRH_IresColumn), value, Me.dt750_027.N8DaRH_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8DaRH_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N8DaRH_IresColumn), Me.dt750_027.N8DaRH_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CalcN13() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.CalcN13Column), Me.dt750_027.CalcN13Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of Short)(MyBase.Item(Me.dt750_027.CalcN13Column), value, Me.dt750_027.CalcN13Column.ColumnName)
            End Set
        End Property

        Public Property CalcN14DiPeriodo() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.CalcN14DiPeriodoColumn), Me.dt750_027.CalcN14DiPeriodoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of Short)(MyBase.Item(Me.dt750_027.CalcN14DiPeriodoColumn), value, Me.dt750_027.CalcN14DiPeriodoColumn.ColumnName)
            End Set
        End Property

        Public Property CalcN14Piena() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.CalcN14PienaColumn), Me.dt750_027.CalcN14PienaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of Short)(MyBase.Item(Me.dt750_027.CalcN14PienaColumn), value, Me.dt750_027.CalcN14PienaColumn.ColumnName)
            End Set
        End Property

        Public Property CalcN14LavAut() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.CalcN14LavAutColumn), Me.dt750_027.CalcN14LavAutColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of Short)(MyBase.Item(Me.dt750_027.CalcN14LavAutColumn), value, Me.dt750_027.CalcN14LavAutColumn.ColumnName)
            End Set
        End Property

        Public Property N19c1_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_027.N19c1_2Column), Me.dt750_027.N19c1_2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_027.N19c1_2Column), value, Me.dt750_027.N19c1_2Column.ColumnName)
            End Set
        End Property

        Public Property N19c2_2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N19c2_2Column), Me.dt750_027.N19c2_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N19c2_2Column), value, Me.dt750_027.N19c2_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N19c2_2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N19c2_2Column), Me.dt750_027.N19c2_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N19c3_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_027.N19c3_2Column), Me.dt750_027.N19c3_2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_027.N19c3_2Column), value, Me.dt750_027.N19c3_2Column.ColumnName)
            End Set
        End Property

        Public Property N19c4_2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N19c4_2Column), Me.dt750_027.N19c4_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N19c4_2Column), value, Me.dt750_027.N19c4_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N19c4_2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N19c4_2Column), Me.dt750_027.N19c4_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N19c5_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_027.N19c5_2Column), Me.dt750_027.N19c5_2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_027.N19c5_2Column), value, Me.dt750_027.N19c5_2Column.ColumnName)
            End Set
        End Property

        Public Property N19c6_2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N19c6_2Column), Me.dt750_027.N19c6_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N19c6_2Column), value, Me.dt750_027.N19c6_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N19c6_2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N19c6_2Column), Me.dt750_027.N19c6_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N20c1_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_027.N20c1_2Column), Me.dt750_027.N20c1_2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_027.N20c1_2Column), value, Me.dt750_027.N20c1_2Column.ColumnName)
            End Set
        End Property

        Public Property N20c2_2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N20c2_2Column), Me.dt750_027.N20c2_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N20c2_2Column), value, Me.dt750_027.N20c2_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N20c2_2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N20c2_2Column), Me.dt750_027.N20c2_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N20c3_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_027.N20c3_2Column), Me.dt750_027.N20c3_2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_027.N20c3_2Column), value, Me.dt750_027.N20c3_2Column.ColumnName)
            End Set
        End Property

        Public Property N20c4_2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N20c4_2Column), Me.dt750_027.N20c4_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N20c4_2Column), value, Me.dt750_027.N20c4_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N20c4_2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N20c4_2Column), Me.dt750_027.N20c4_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N20c5_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_027.N20c5_2Column), Me.dt750_027.N20c5_2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_027.N20c5_2Column), value, Me.dt750_027.N20c5_2Column.ColumnName)
            End Set
        End Property

        Public Property N20c6_2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N20c6_2Column), Me.dt750_027.N20c6_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N20c6_2Column), value, Me.dt750_027.N20c6_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N20c6_2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N20c6_2Column), Me.dt750_027.N20c6_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16SommeTra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16SommeTraColumn), Me.dt750_027.N16SommeTraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N16SommeTraColumn), value, Me.dt750_027.N16SommeTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16SommeTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16SommeTraColumn), Me.dt750_027.N16SommeTraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16ContrTra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16ContrTraColumn), Me.dt750_027.N16ContrTraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N16ContrTraColumn), value, Me.dt750_027.N16ContrTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16ContrTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16ContrTraColumn), Me.dt750_027.N16ContrTraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16IndenTra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16IndenTraColumn), Me.dt750_027.N16IndenTraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N16IndenTraColumn), value, Me.dt750_027.N16IndenTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16IndenTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16IndenTraColumn), Me.dt750_027.N16IndenTraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16EnasarcoTra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16EnasarcoTraColumn), Me.dt750_027.N16EnasarcoTraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N16EnasarcoTraColumn), value, Me.dt750_027.N16EnasarcoTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16EnasarcoTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16EnasarcoTraColumn), Me.dt750_027.N16EnasarcoTraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16c1Tra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16c1TraColumn), Me.dt750_027.N16c1TraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N16c1TraColumn), value, Me.dt750_027.N16c1TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16c1Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16c1TraColumn), Me.dt750_027.N16c1TraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiAgrTra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiAgrTraColumn), Me.dt750_027.N17MutuiAgrTraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17MutuiAgrTraColumn), value, Me.dt750_027.N17MutuiAgrTraColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
