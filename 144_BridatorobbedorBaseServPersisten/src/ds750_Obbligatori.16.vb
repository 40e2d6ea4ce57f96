Option Explicit On

Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase


    '! ************************************************************************** !'
    '! ********************** _750_027_Row Typed Row ************************** !'
    '! ************************************************************************** !'
    Partial Public Class _750_027Row
        Inherits DataRowBase

#Region "Typed Fields"

        ''' <summary>
        ''' Numeric boxes come in pairs: a read/write property and a read-only overload of the same
        ''' name that takes bolNegative. Both halves of a pair must name the same column. When
        ''' adding or renaming a box, change the column in the getter, the setter and the overload
        ''' together.
        ''' </summary>
        Public Property S13_c1() As Long
            Get
                ' The parameterless getter always passes False for the negative flag. Callers that
                ' need the value read with the flag set must use the overload instead.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c1Column), dt750_027.S13_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                ' The setter hands the value to the base helper together with the column name and
                ' applies no sign or range check of bridator own, so a negative Long is passed on
                ' unchanged.
                MyBase.SetField(MyBase.Item(dt750_027.S13_c1Column), Value, dt750_027.S13_c1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Only the getter is overloaded. This form is ReadOnly, so every write goes through the
        ''' parameterless property.
        ''' </summary>
        Public ReadOnly Property S13_c1(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed straight through, so calling this with False returns the
                ' same as S13_c1().
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c1Column), dt750_027.S13_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S13_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c4Column), dt750_027.S13_c4Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S13_c4Column), Value, dt750_027.S13_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S13_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c4Column), dt750_027.S13_c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S14_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c1Column), dt750_027.S14_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S14_c1Column), Value, dt750_027.S14_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S14_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c1Column), dt750_027.S14_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S14_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c4Column), dt750_027.S14_c4Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S14_c4Column), Value, dt750_027.S14_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S14_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c4Column), dt750_027.S14_c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S15_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c1Column), dt750_027.S15_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S15_c1Column), Value, dt750_027.S15_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S15_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c1Column), dt750_027.S15_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S15_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c4Column), dt750_027.S15_c4Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S15_c4Column), Value, dt750_027.S15_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S15_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c4Column), dt750_027.S15_c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S16_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c1Column), dt750_027.S16_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S16_c1Column), Value, dt750_027.S16_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S16_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c1Column), dt750_027.S16_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S16_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c4Column), dt750_027.S16_c4Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S16_c4Column), Value, dt750_027.S16_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S16_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c4Column), dt750_027.S16_c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S17_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c1Column), dt750_027.S17_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S17_c1Column), Value, dt750_027.S17_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S17_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c1Column), dt750_027.S17_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S17_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c4Column), dt750_027.S17_c4Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S17_c4Column), Value, dt750_027.S17_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S17_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c4Column), dt750_027.S17_c4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Row 18 exposes columns c2, c3 and c5 rather than c1 and c4; the same getter, setter and
        ''' overload pattern applies.
        ''' </summary>
        Public Property S18_c2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c2Column), dt750_027.S18_c2Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S18_c2Column), Value, dt750_027.S18_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S18_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c2Column), dt750_027.S18_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S18_c3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c3Column), dt750_027.S18_c3Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S18_c3Column), Value, dt750_027.S18_c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S18_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c3Column), dt750_027.S18_c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S18_c5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c5Column), dt750_027.S18_c5Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S18_c5Column), Value, dt750_027.S18_c5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S18_c5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c5Column), dt750_027.S18_c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This field is a Short, not a Long, and has no bolNegative overload. It is read with
        ''' GetFieldShort, so it stays a separate accessor from S19_DaQuadri even though the names
        ''' differ only by the prefix.
        ''' </summary>
        Public Property CalS19_DaQuadri() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_027.CalS19_DaQuadriColumn), dt750_027.CalS19_DaQuadriColumn.ColumnName)
            End Get
            Set(Value As Short)
                MyBase.SetField(MyBase.Item(dt750_027.CalS19_DaQuadriColumn), Value, dt750_027.CalS19_DaQuadriColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' S19 has S19_DaQuadri and S19_Man beside the c1 to c4 boxes, each in bridator own column.
        ''' Nothing in this row combines them, so any total or choice between them is left to the
        ''' caller.
        ''' </summary>
        Public Property S19_DaQuadri() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_DaQuadriColumn), dt750_027.S19_DaQuadriColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_DaQuadriColumn), Value, dt750_027.S19_DaQuadriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_DaQuadri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_DaQuadriColumn), dt750_027.S19_DaQuadriColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_Man() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_ManColumn), dt750_027.S19_ManColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_ManColumn), Value, dt750_027.S19_ManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_ManColumn), dt750_027.S19_ManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c1Column), dt750_027.S19_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c1Column), Value, dt750_027.S19_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c1Column), dt750_027.S19_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c2Column), dt750_027.S19_c2Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c2Column), Value, dt750_027.S19_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c2Column), dt750_027.S19_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c3Column), dt750_027.S19_c3Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c3Column), Value, dt750_027.S19_c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c3Column), dt750_027.S19_c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c4Column), dt750_027.S19_c4Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c4Column), Value, dt750_027.S19_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c4Column), dt750_027.S19_c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S20() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S20Column), dt750_027.S20Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S20Column), Value, dt750_027.S20Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S20(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S20Column), dt750_027.S20Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the only string field. It is read through GetFieldString with no sign flag and
        ''' written as given, so an empty or Nothing value reaches SetField unchanged.
        ''' </summary>
        Public Property SoggOp() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_027.SoggOpColumn), dt750_027.SoggOpColumn.ColumnName)
            End Get
            Set(Value As String)
                MyBase.SetField(MyBase.Item(dt750_027.SoggOpColumn), Value, dt750_027.SoggOpColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' N1NoAde and N2NoAde follow the same pair pattern as the S boxes, with False as the
        ''' default flag in the parameterless getter.
        ''' </summary>
        Public Property N1NoAde() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N1NoAdeColumn), dt750_027.N1NoAdeColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N1NoAdeColumn), Value, dt750_027.N1NoAdeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1NoAde(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N1NoAdeColumn), dt750_027.N1NoAdeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N2NoAde() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N2NoAdeColumn), dt750_027.N2NoAdeColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N2NoAdeColumn), Value, dt750_027.N2NoAdeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N2NoAde(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N2NoAdeColumn), dt750_027.N2NoAdeColumn.ColumnName, bolNegative)
            End Get
        End Property


#End Region

    End Class

End Class
