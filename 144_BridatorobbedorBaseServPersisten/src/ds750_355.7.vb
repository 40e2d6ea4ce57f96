Option Explicit On
Option Strict On

Imports System.Data.OleDb
Imports System.Data.SqlTypes

Partial Public Class ds750_355

    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This overload takes a flag, so VB allows it no setter. The flag is passed straight to
        ''' GetFieldlong, and the effect on negative values is decided there, not here.
        ''' </summary>
        Public Overloads ReadOnly Property F31_VarAumVal04(ByVal bolNegative As Boolean) As Long
            Get
                ' The column name comes from the column object rather than a literal string, so
                ' renaming the column in the table keeps this call in step without editing it.
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal04Column), Me.dt750_355.F31_VarAumVal04Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Text code for entry 05. The getter and setter address the same column object, so they
        ''' cannot drift apart when the column changes.
        ''' </summary>
        Public Overloads Property F31_VarAumCod05() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod05Column), Me.dt750_355.F31_VarAumCod05Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The type argument must match the property type. Under Option Strict On, a caller
                ' holding a non-String value has to convert it before assigning.
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod05Column), value, Me.dt750_355.F31_VarAumCod05Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The parameterless amount property always reads with the flag set to False.
        ''' F31_VarAumVal05 and F31_VarAumVal05(False) therefore return the same value. Only this
        ''' form can be assigned.
        ''' </summary>
        Public Overloads Property F31_VarAumVal05() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal05Column), Me.dt750_355.F31_VarAumVal05Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Writes take no flag, so the sign the caller passes reaches SetField unchanged.
                ' The negative handling only ever applies on the read side.
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal05Column), value, Me.dt750_355.F31_VarAumVal05Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This shares bridator name with the read-write property above, and VB picks between them by
        ''' argument count. Adding or dropping the argument at a call site silently switches between
        ''' a settable and a read-only property.
        ''' </summary>
        Public Overloads ReadOnly Property F31_VarAumVal05(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal05Column), Me.dt750_355.F31_VarAumVal05Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Entries 06 onward repeat the shape of entry 05: a code, an amount read with the flag
        ''' False, and an amount read with the caller's flag. New entries should keep all three
        ''' members so both read forms stay available.
        ''' </summary>
        Public Overloads Property F31_VarAumCod06() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod06Column), Me.dt750_355.F31_VarAumCod06Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod06Column), value, Me.dt750_355.F31_VarAumCod06Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal06() As Long
            Get
                ' As for 05, the False here makes the plain read of 06 equal to the flagged read
                ' with False. Changing it alters every caller that uses the parameterless form.
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal06Column), Me.dt750_355.F31_VarAumVal06Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal06Column), value, Me.dt750_355.F31_VarAumVal06Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal06(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal06Column), Me.dt750_355.F31_VarAumVal06Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod07() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod07Column), Me.dt750_355.F31_VarAumCod07Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod07Column), value, Me.dt750_355.F31_VarAumCod07Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal07() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal07Column), Me.dt750_355.F31_VarAumVal07Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal07Column), value, Me.dt750_355.F31_VarAumVal07Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal07(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal07Column), Me.dt750_355.F31_VarAumVal07Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod08() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod08Column), Me.dt750_355.F31_VarAumCod08Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod08Column), value, Me.dt750_355.F31_VarAumCod08Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal08() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal08Column), Me.dt750_355.F31_VarAumVal08Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal08Column), value, Me.dt750_355.F31_VarAumVal08Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal08(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal08Column), Me.dt750_355.F31_VarAumVal08Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The suffix steps from 08 to 10 here. Member names follow the column suffixes rather than
        ''' a running count, so code that builds these names from a counter cannot assume every
        ''' number exists.
        ''' </summary>
        Public Overloads Property F31_VarAumCod10() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod10Column), Me.dt750_355.F31_VarAumCod10Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod10Column), value, Me.dt750_355.F31_VarAumCod10Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal10() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal10Column), Me.dt750_355.F31_VarAumVal10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal10Column), value, Me.dt750_355.F31_VarAumVal10Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal10(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal10Column), Me.dt750_355.F31_VarAumVal10Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod11() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod11Column), Me.dt750_355.F31_VarAumCod11Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod11Column), value, Me.dt750_355.F31_VarAumCod11Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal11() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal11Column), Me.dt750_355.F31_VarAumVal11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal11Column), value, Me.dt750_355.F31_VarAumVal11Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal11(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal11Column), Me.dt750_355.F31_VarAumVal11Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Another step in numbering, from 11 to 13. Each property must pair with bridator own column;
        ''' copying a block and missing one suffix would read or write a neighbouring entry's value.
        ''' </summary>
        Public Overloads Property F31_VarAumCod13() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod13Column), Me.dt750_355.F31_VarAumCod13Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod13Column), value, Me.dt750_355.F31_VarAumCod13Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal13() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal13Column), Me.dt750_355.F31_VarAumVal13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal13Column), value, Me.dt750_355.F31_VarAumVal13Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal13(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal13Column), Me.dt750_355.F31_VarAumVal13Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod14() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod14Column), Me.dt750_355.F31_VarAumCod14Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod14Column), value, Me.dt750_355.F31_VarAumCod14Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal14() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal14Column), Me.dt750_355.F31_VarAumVal14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal14Column), value, Me.dt750_355.F31_VarAumVal14Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal14(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal14Column), Me.dt750_355.F31_VarAumVal14Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod15() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod15Column), Me.dt750_355.F31_VarAumCod15Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod15Column), value, Me.dt750_355.F31_VarAumCod15Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal15() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal15Column), Me.dt750_355.F31_VarAumVal15Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal15Column), value, Me.dt750_355.F31_VarAumVal15Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal15(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal15Column), Me.dt750_355.F31_VarAumVal15Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod16() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod16Column), Me.dt750_355.F31_VarAumCod16Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod16Column), value, Me.dt750_355.F31_VarAumCod16Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal16() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal16Column), Me.dt750_355.F31_VarAumVal16Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal16Column), value, Me.dt750_355.F31_VarAumVal16Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal16(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal16Column), Me.dt750_355.F31_VarAumVal16Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod17() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod17Column), Me.dt750_355.F31_VarAumCod17Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod17Column), value, Me.dt750_355.F31_VarAumCod17Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal17() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal17Column), Me.dt750_355.F31_VarAumVal17Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal17Column), value, Me.dt750_355.F31_VarAumVal17Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal17(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal17Column), Me.dt750_355.F31_VarAumVal17Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod18() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod18Column), Me.dt750_355.F31_VarAumCod18Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod18Column), value, Me.dt750_355.F31_VarAumCod18Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal18() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal18Column), Me.dt750_355.F31_VarAumVal18Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal18Column), value, Me.dt750_355.F31_VarAumVal18Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal18(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal18Column), Me.dt750_355.F31_VarAumVal18Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The numbering jumps from 18 to 24 here. The same rule applies: the name and the column
        ''' object referenced inside must carry the same suffix.
        ''' </summary>
        Public Overloads Property F31_VarAumCod24() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod24Column), Me.dt750_355.F31_VarAumCod24Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod24Column), value, Me.dt750_355.F31_VarAumCod24Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal24() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal24Column), Me.dt750_355.F31_VarAumVal24Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal24Column), value, Me.dt750_355.F31_VarAumVal24Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal24(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal24Column), Me.dt750_355.F31_VarAumVal24Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Code 25 uses the same String read and SetField write as the other codes. The value is
        ''' stored as given, with no trimming or length check at this level.
        ''' </summary>
        Public Overloads Property F31_VarAumCod25() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod25Column), Me.dt750_355.F31_VarAumCod25Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod25Column), value, Me.dt750_355.F31_VarAumCod25Column.ColumnName)
            End Set
        End Property
    End Class

End Class
