Option Explicit On
Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Xml.Serialization
Imports System.Data.SqlTypes
Partial Public Class ds750_184
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_184Row
        Inherits DataRowBase
        ''' <summary>
        ''' Each amount comes as a pair: this read/write property and a read-only overload that
        ''' takes bolNegative. The parameterless getter passes False, so S13_c1 and S13_c1(False)
        ''' always return the same value.
        ''' </summary>
        Public Property S13_c1() As Long
            Get
                ' Each call passes the column object and bridator ColumnName taken from the same
                ' column. When copying this pattern for a new field, change both together so they
                ' never refer to different columns.
                Return GetFieldlong(Me(dt750_184.S13_c1Column), dt750_184.S13_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The setter takes the same Long type the getter returns, so any value read
                ' through the parameterless form can be written back unchanged.
                SetField(Me(dt750_184.S13_c1Column), Value, dt750_184.S13_c1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload differs from the property above only in the flag it forwards to
        ''' GetFieldlong. It has no setter, so writes always go through the parameterless form.
        ''' </summary>
        Public ReadOnly Property S13_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S13_c1Column), dt750_184.S13_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S13_c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S13_c4Column), dt750_184.S13_c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S13_c4Column), Value, dt750_184.S13_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S13_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S13_c4Column), dt750_184.S13_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S14_c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S14_c1Column), dt750_184.S14_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S14_c1Column), Value, dt750_184.S14_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S14_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S14_c1Column), dt750_184.S14_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S14_c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S14_c4Column), dt750_184.S14_c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S14_c4Column), Value, dt750_184.S14_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S14_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S14_c4Column), dt750_184.S14_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S15_c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S15_c1Column), dt750_184.S15_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S15_c1Column), Value, dt750_184.S15_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S15_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S15_c1Column), dt750_184.S15_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S15_c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S15_c4Column), dt750_184.S15_c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S15_c4Column), Value, dt750_184.S15_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S15_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S15_c4Column), dt750_184.S15_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S16_c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S16_c1Column), dt750_184.S16_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S16_c1Column), Value, dt750_184.S16_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S16_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S16_c1Column), dt750_184.S16_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S16_c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S16_c4Column), dt750_184.S16_c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S16_c4Column), Value, dt750_184.S16_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S16_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S16_c4Column), dt750_184.S16_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S17_c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S17_c1Column), dt750_184.S17_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S17_c1Column), Value, dt750_184.S17_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S17_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S17_c1Column), dt750_184.S17_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S17_c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S17_c4Column), dt750_184.S17_c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S17_c4Column), Value, dt750_184.S17_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S17_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S17_c4Column), dt750_184.S17_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The S18 amounts use only suffixes c2, c3 and c5, and S19 uses c1 to c4. Each property
        ''' needs a column of the same name on _750_184DataTable, so renaming or removing a column
        ''' here means changing the table as well.
        ''' </summary>
        Public Property S18_c2() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S18_c2Column), dt750_184.S18_c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S18_c2Column), Value, dt750_184.S18_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S18_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S18_c2Column), dt750_184.S18_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S18_c3() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S18_c3Column), dt750_184.S18_c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S18_c3Column), Value, dt750_184.S18_c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S18_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S18_c3Column), dt750_184.S18_c3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S18_c5() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S18_c5Column), dt750_184.S18_c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S18_c5Column), Value, dt750_184.S18_c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S18_c5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S18_c5Column), dt750_184.S18_c5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c1() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c1Column), dt750_184.S19_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S19_c1Column), Value, dt750_184.S19_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S19_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c1Column), dt750_184.S19_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c2() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c2Column), dt750_184.S19_c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S19_c2Column), Value, dt750_184.S19_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S19_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c2Column), dt750_184.S19_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c3() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c3Column), dt750_184.S19_c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S19_c3Column), Value, dt750_184.S19_c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S19_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c3Column), dt750_184.S19_c3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S19_c4() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c4Column), dt750_184.S19_c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S19_c4Column), Value, dt750_184.S19_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S19_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S19_c4Column), dt750_184.S19_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' S20 has no suffix, but it follows the same Long pattern and overload pair as the
        ''' numbered amounts.
        ''' </summary>
        Public Property S20() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S20Column), dt750_184.S20Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S20Column), Value, dt750_184.S20Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S20(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S20Column), dt750_184.S20Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Text fields go through GetFieldString, which takes no sign flag, so they have no
        ''' read-only overload.
        ''' </summary>
        Public Property S21_CodFisCont() As String
            Get
                Return GetFieldString(Me(dt750_184.S21_CodFisContColumn), dt750_184.S21_CodFisContColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_184.S21_CodFisContColumn), Value, dt750_184.S21_CodFisContColumn.ColumnName)
            End Set
        End Property
        Public Property S21_Denom1() As String
            Get
                Return GetFieldString(Me(dt750_184.S21_Denom1Column), dt750_184.S21_Denom1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_184.S21_Denom1Column), Value, dt750_184.S21_Denom1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' SoggNoRes is held as a String, not a Boolean. Whatever value marks the flag is stored
        ''' and compared as text, and callers must pass it in that form.
        ''' </summary>
        Public Property S21_SoggNoRes() As String
            Get
                Return GetFieldString(Me(dt750_184.S21_SoggNoResColumn), dt750_184.S21_SoggNoResColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_184.S21_SoggNoResColumn), Value, dt750_184.S21_SoggNoResColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Within the S21 group, only this field is an amount. It uses the Long getter with the
        ''' False default and has bridator own bolNegative overload, unlike the text fields around it.
        ''' </summary>
        Public Property S21_R1_UtDistr() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S21_R1_UtDistrColumn), dt750_184.S21_R1_UtDistrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S21_R1_UtDistrColumn), Value, dt750_184.S21_R1_UtDistrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S21_R1_UtDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_184.S21_R1_UtDistrColumn), dt750_184.S21_R1_UtDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The S22 group repeats the S21 layout field by field, with CodFisCont, Denom1, SoggNoRes
        ''' and R1_UtDistr backed by parallel columns. Keep the two groups aligned when columns
        ''' change.
        ''' </summary>
        Public Property S22_CodFisCont() As String
            Get
                Return GetFieldString(Me(dt750_184.S22_CodFisContColumn), dt750_184.S22_CodFisContColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_184.S22_CodFisContColumn), Value, dt750_184.S22_CodFisContColumn.ColumnName)
            End Set
        End Property
        Public Property S22_Denom1() As String
            Get
                Return GetFieldString(Me(dt750_184.S22_Denom1Column), dt750_184.S22_Denom1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_184.S22_Denom1Column), Value, dt750_184.S22_Denom1Column.ColumnName)
            End Set
        End Property
        Public Property S22_SoggNoRes() As String
            Get
                Return GetFieldString(Me(dt750_184.S22_SoggNoResColumn), dt750_184.S22_SoggNoResColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_184.S22_SoggNoResColumn), Value, dt750_184.S22_SoggNoResColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Only the parameterless form exists for S22_R1_UtDistr, so every read of this field
        ''' forwards False as the sign flag.
        ''' </summary>
        Public Property S22_R1_UtDistr() As Long
            Get
                Return GetFieldlong(Me(dt750_184.S22_R1_UtDistrColumn), dt750_184.S22_R1_UtDistrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_184.S22_R1_UtDistrColumn), Value, dt750_184.S22_R1_UtDistrColumn.ColumnName)
            End Set
        End Property
    End Class
End Class
