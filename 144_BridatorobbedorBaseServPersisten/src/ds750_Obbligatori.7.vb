Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class ds750_Obbligatori
    Inherits DataSetBase


    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' Unlike the figures below, this one is exposed here only in the flag-taking read form, so
        ''' callers state the sign choice on every read.
        ''' </summary>
        Public ReadOnly Property Perd_RS134c7_Res(ByVal bolNegative As Boolean) As Int64
            Get
                ' Indexing the row by the DataColumn object ties the read to the table's column
                ' instance rather than to bridator name string. The name is passed to GetFieldLong
                ' separately.
                Return GetFieldLong(Me(dt750_027.Perd_RS134c7_ResColumn), dt750_027.Perd_RS134c7_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each loss figure follows the same pattern: a read-write property with no argument and a
        ''' read-only overload taking bolNegative. VB picks between them by argument count, so
        ''' Perd_Lim_Prov and Perd_Lim_Prov(True) are different members.
        ''' </summary>
        Public Property Perd_Lim_Prov() As Int64
            Get
                ' The literal False fixes the sign choice, so this getter returns the same as
                ' Perd_Lim_Prov(False).
                Return GetFieldLong(Me(dt750_027.Perd_Lim_ProvColumn), dt750_027.Perd_Lim_ProvColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                ' The setter takes no sign flag, so whatever sign the caller supplies is what
                ' reaches SetField. A value read with bolNegative True is written back with that
                ' sign unless the caller reverses it.
                SetField(Me(dt750_027.Perd_Lim_ProvColumn), Value, dt750_027.Perd_Lim_ProvColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' bolNegative is passed straight through to GetFieldLong, which decides whether the figure
        ''' comes back negative. This overload has no setter, so writes go through the parameterless
        ''' form.
        ''' </summary>
        Public ReadOnly Property Perd_Lim_Prov(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_ProvColumn), dt750_027.Perd_Lim_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Perd_Lim_J, _F, _G, _D, _H and _Res repeat the Perd_Lim_Prov pattern against their own
        ''' columns. Both members of each pair must name the same column, since only the repeated
        ''' code ties them together.
        ''' </summary>
        Public Property Perd_Lim_J() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_JColumn), dt750_027.Perd_Lim_JColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Lim_JColumn), Value, dt750_027.Perd_Lim_JColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Lim_J(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_JColumn), dt750_027.Perd_Lim_JColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Lim_F() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_FColumn), dt750_027.Perd_Lim_FColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Lim_FColumn), Value, dt750_027.Perd_Lim_FColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Lim_F(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_FColumn), dt750_027.Perd_Lim_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Lim_G() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_GColumn), dt750_027.Perd_Lim_GColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Lim_GColumn), Value, dt750_027.Perd_Lim_GColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Lim_G(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_GColumn), dt750_027.Perd_Lim_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Lim_D() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_DColumn), dt750_027.Perd_Lim_DColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Lim_DColumn), Value, dt750_027.Perd_Lim_DColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Lim_D(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_DColumn), dt750_027.Perd_Lim_DColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Lim_H() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_HColumn), dt750_027.Perd_Lim_HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Lim_HColumn), Value, dt750_027.Perd_Lim_HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Lim_H(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_HColumn), dt750_027.Perd_Lim_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Lim_Res() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_ResColumn), dt750_027.Perd_Lim_ResColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Lim_ResColumn), Value, dt750_027.Perd_Lim_ResColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Lim_Res(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_ResColumn), dt750_027.Perd_Lim_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The Perd_Piena group mirrors Perd_Lim with the same seven suffixes (Prov, J, F, G, D, H,
        ''' Res) and the same getter, setter and overload pattern.
        ''' </summary>
        Public Property Perd_Piena_Prov() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_ProvColumn), dt750_027.Perd_Piena_ProvColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_ProvColumn), Value, dt750_027.Perd_Piena_ProvColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_Prov(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_ProvColumn), dt750_027.Perd_Piena_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Piena_J() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_JColumn), dt750_027.Perd_Piena_JColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_JColumn), Value, dt750_027.Perd_Piena_JColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_J(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_JColumn), dt750_027.Perd_Piena_JColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Piena_F() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_FColumn), dt750_027.Perd_Piena_FColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_FColumn), Value, dt750_027.Perd_Piena_FColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_F(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_FColumn), dt750_027.Perd_Piena_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Piena_G() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_GColumn), dt750_027.Perd_Piena_GColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_GColumn), Value, dt750_027.Perd_Piena_GColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_G(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_GColumn), dt750_027.Perd_Piena_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Piena_D() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_DColumn), dt750_027.Perd_Piena_DColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_DColumn), Value, dt750_027.Perd_Piena_DColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_D(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_DColumn), dt750_027.Perd_Piena_DColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Piena_H() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_HColumn), dt750_027.Perd_Piena_HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_HColumn), Value, dt750_027.Perd_Piena_HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_H(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_HColumn), dt750_027.Perd_Piena_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Piena_Res() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_ResColumn), dt750_027.Perd_Piena_ResColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_ResColumn), Value, dt750_027.Perd_Piena_ResColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_Res(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_ResColumn), dt750_027.Perd_Piena_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' TotPerdite1 to TotPerdite7 are plain columns. These accessors read and write them
        ''' directly and add up no other figure, so a total matches bridator parts only if whatever sets
        ''' the parts also sets the total.
        ''' </summary>
        Public Property TotPerdite1() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite1Column), dt750_027.TotPerdite1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite1Column), Value, dt750_027.TotPerdite1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite1(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite1Column), dt750_027.TotPerdite1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotPerdite2() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite2Column), dt750_027.TotPerdite2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite2Column), Value, dt750_027.TotPerdite2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite2(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite2Column), dt750_027.TotPerdite2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotPerdite3() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite3Column), dt750_027.TotPerdite3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite3Column), Value, dt750_027.TotPerdite3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite3(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite3Column), dt750_027.TotPerdite3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotPerdite4() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite4Column), dt750_027.TotPerdite4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite4Column), Value, dt750_027.TotPerdite4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite4(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite4Column), dt750_027.TotPerdite4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotPerdite5() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite5Column), dt750_027.TotPerdite5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite5Column), Value, dt750_027.TotPerdite5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite5(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite5Column), dt750_027.TotPerdite5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotPerdite6() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite6Column), dt750_027.TotPerdite6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite6Column), Value, dt750_027.TotPerdite6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite6(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite6Column), dt750_027.TotPerdite6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotPerdite7() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite7Column), dt750_027.TotPerdite7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite7Column), Value, dt750_027.TotPerdite7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite7(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite7Column), dt750_027.TotPerdite7Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Unlike the loss figures, this flag is Int16 and has no bolNegative overload. With Option
        ''' Strict Off, a wider value assigned here is converted implicitly, and one outside -32768
        ''' to 32767 raises an OverflowException at run time.
        ''' </summary>
        Public Property CalcS5PerdLim() As Int16
            Get
                ' GetFieldShort is called with no sign argument, so no caller can ask for this
                ' flag negated.
                Return GetFieldShort(Me(dt750_027.CalcS5PerdLimColumn), dt750_027.CalcS5PerdLimColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(dt750_027.CalcS5PerdLimColumn), Value, dt750_027.CalcS5PerdLimColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
