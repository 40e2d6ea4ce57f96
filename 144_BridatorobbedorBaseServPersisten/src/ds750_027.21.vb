Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class ds750_027
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase
#Region "method"
        ''' <summary>
        ''' Every Long field in this class comes as a read-write property plus a read-only overload
        ''' taking bolNegative. Sign handling is on the read side only: the setter forwards the
        ''' value with no flag.
        ''' </summary>
        Public Property S13_c1() As Long
            Get
                ' The column object and bridator ColumnName are passed side by side, and both are
                ' written out by hand in each property. When copying an accessor, both must name
                ' the same column, or the call pairs one column's value with another column's
                ' name.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c1Column), dt750_027.S13_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S13_c1Column), value, dt750_027.S13_c1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload of S13_c1 over the same column. The only difference from the
        ''' parameterless getter is that the caller's bolNegative is forwarded to GetFieldlong, so
        ''' S13_c1 and S13_c1(False) read the same way. VB allows both to share the name because
        ''' their parameter lists differ. Assignment is possible only through the parameterless
        ''' form. The same pairing repeats for every Long field below.
        ''' </summary>
        Public ReadOnly Property [S13_c1](ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed through unchanged. What it does to the value is decided
                ' inside GetFieldlong, not here.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c1Column), dt750_027.S13_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S13_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c4Column), dt750_027.S13_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S13_c4Column), value, dt750_027.S13_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S13_c4](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c4Column), dt750_027.S13_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S14_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c1Column), dt750_027.S14_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S14_c1Column), value, dt750_027.S14_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S14_c1](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c1Column), dt750_027.S14_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S14_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c4Column), dt750_027.S14_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S14_c4Column), value, dt750_027.S14_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S14_c4](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c4Column), dt750_027.S14_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S15_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c1Column), dt750_027.S15_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S15_c1Column), value, dt750_027.S15_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S15_c1](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c1Column), dt750_027.S15_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S15_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c4Column), dt750_027.S15_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S15_c4Column), value, dt750_027.S15_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S15_c4](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c4Column), dt750_027.S15_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S16_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c1Column), dt750_027.S16_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S16_c1Column), value, dt750_027.S16_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S16_c1](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c1Column), dt750_027.S16_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S16_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c4Column), dt750_027.S16_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S16_c4Column), value, dt750_027.S16_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S16_c4](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c4Column), dt750_027.S16_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S17_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c1Column), dt750_027.S17_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S17_c1Column), value, dt750_027.S17_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S17_c1](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c1Column), dt750_027.S17_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S17_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c4Column), dt750_027.S17_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S17_c4Column), value, dt750_027.S17_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S17_c4](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c4Column), dt750_027.S17_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Row 18 exposes c2, c3 and c5, while rows 13 to 17 expose c1 and c4. Each accessor refers
        ''' to bridator column property on _750_027DataTable by name, so these suffixes must match that
        ''' table exactly.
        ''' </summary>
        Public Property S18_c2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c2Column), dt750_027.S18_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S18_c2Column), value, dt750_027.S18_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S18_c2](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c2Column), dt750_027.S18_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S18_c3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c3Column), dt750_027.S18_c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S18_c3Column), value, dt750_027.S18_c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S18_c3](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c3Column), dt750_027.S18_c3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S18_c5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c5Column), dt750_027.S18_c5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S18_c5Column), value, dt750_027.S18_c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S18_c5](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c5Column), dt750_027.S18_c5Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This is the only Short field. It is read with GetFieldShort, which takes no negative
        ''' flag, and it has no bolNegative overload. The Short type bounds it to -32768..32767,
        ''' unlike the Long amounts around it.
        ''' </summary>
        Public Property CalS19_DaQuadri() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_027.CalS19_DaQuadriColumn), dt750_027.CalS19_DaQuadriColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(dt750_027.CalS19_DaQuadriColumn), value, dt750_027.CalS19_DaQuadriColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' S19_DaQuadri is a separate Long column from CalS19_DaQuadri. The two are read and
        ''' written independently here, and nothing in this class keeps them in step.
        ''' </summary>
        Public Property S19_DaQuadri() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_DaQuadriColumn), dt750_027.S19_DaQuadriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_DaQuadriColumn), value, dt750_027.S19_DaQuadriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S19_DaQuadri](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_DaQuadriColumn), dt750_027.S19_DaQuadriColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_Man() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_ManColumn), dt750_027.S19_ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_ManColumn), value, dt750_027.S19_ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S19_Man](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_ManColumn), dt750_027.S19_ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c1Column), dt750_027.S19_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c1Column), value, dt750_027.S19_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S19_c1](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c1Column), dt750_027.S19_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c2Column), dt750_027.S19_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c2Column), value, dt750_027.S19_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S19_c2](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c2Column), dt750_027.S19_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c3Column), dt750_027.S19_c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c3Column), value, dt750_027.S19_c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S19_c3](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c3Column), dt750_027.S19_c3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c4Column), dt750_027.S19_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c4Column), value, dt750_027.S19_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S19_c4](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c4Column), dt750_027.S19_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S20() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S20Column), dt750_027.S20Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S20Column), value, dt750_027.S20Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [S20](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S20Column), dt750_027.S20Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Text field read with GetFieldString and no flag. Like CalS19_DaQuadri, it has no
        ''' overload.
        ''' </summary>
        Public Property SoggOp() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_027.SoggOpColumn), dt750_027.SoggOpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_027.SoggOpColumn), value, dt750_027.SoggOpColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' N1NoAde and N2NoAde follow the same Long pattern, each with bridator own bolNegative
        ''' overload.
        ''' </summary>
        Public Property N1NoAde() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N1NoAdeColumn), dt750_027.N1NoAdeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N1NoAdeColumn), value, dt750_027.N1NoAdeColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [N1NoAde](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N1NoAdeColumn), dt750_027.N1NoAdeColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N2NoAde() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N2NoAdeColumn), dt750_027.N2NoAdeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N2NoAdeColumn), value, dt750_027.N2NoAdeColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [N2NoAde](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N2NoAdeColumn), dt750_027.N2NoAdeColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region
    End Class

End Class
