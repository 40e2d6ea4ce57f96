Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_072Row
        Inherits DataRowBase

        ''' <summary>
        ''' This is a read-only view of amount 12 that forwards the flag to the base helper. The
        ''' helper decides how the stored value is returned. Nothing is written back, so reading
        ''' with True leaves the row unchanged.
        ''' </summary>
        Public ReadOnly Property VarAumVal12(ByVal bolNegative As Boolean) As Long
            Get
                ' CLng converts the helper's result to Long. If the result is already a Long,
                ' nothing changes. If it is a numeric value outside the Long range, the conversion
                ' throws OverflowException instead of truncating.
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal12Column), dtIMP_072.VarAumVal12Column.ColumnName, bolNegative))
            End Get
        End Property
        ''' <summary>
        ''' Codes and amounts live in separate columns that share a numeric suffix. Setting a code
        ''' does not change the amount with the same suffix, and setting the amount does not change
        ''' the code. Callers that fill a pair must set both.
        ''' </summary>
        Public Property VarAumCod13() As String
            Get
                ' The item and the name passed to the helper both come from the same column
                ' object. A renamed column therefore stays consistent here without editing this
                ' line.
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod13Column), dtIMP_072.VarAumCod13Column.ColumnName))
            End Get
            Set(Value As String)
                ' The code is handed to the base helper as given. This accessor does no trimming,
                ' padding or validation, so any such rule has to be applied by the caller or by
                ' the helper.
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod13Column), Value, dtIMP_072.VarAumCod13Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The parameterless read passes False, so it returns the same as VarAumVal13(False). Keep
        ''' the two forms in step: if the column or the flag changes here but not in the overload
        ''' below, the two views of one field disagree.
        ''' </summary>
        Public Property VarAumVal13() As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal13Column), dtIMP_072.VarAumVal13Column.ColumnName, False))
            End Get
            Set(Value As Long)
                ' The generic argument matches the property type. The getter reads the same column
                ' back as Long through GetFieldlong, so both directions use one type.
                MyBase.SetField(Of Long)(MyBase.Item(dtIMP_072.VarAumVal13Column), Value, dtIMP_072.VarAumVal13Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' VB picks this overload of VarAumVal13 by argument count. VarAumVal13 with no argument
        ''' reaches the read-write property above, and VarAumVal13(True) reaches this one. Because
        ''' this overload has no setter, every write goes through the parameterless form and stores
        ''' the value exactly as given. The sign flag only affects reads.
        ''' </summary>
        Public ReadOnly Property VarAumVal13(ByVal bolNegative As Boolean) As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal13Column), dtIMP_072.VarAumVal13Column.ColumnName, bolNegative))
            End Get
        End Property
        ''' <summary>
        ''' The code accessors for every suffix share one form: read through GetFieldString and
        ''' write through SetField(Of String), each against bridator own column.
        ''' </summary>
        Public Property VarAumCod14() As String
            Get
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod14Column), dtIMP_072.VarAumCod14Column.ColumnName))
            End Get
            Set(Value As String)
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod14Column), Value, dtIMP_072.VarAumCod14Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This block has the same layout as suffix 13: a read-write amount that reads with the
        ''' flag False, followed by a read-only overload that takes the flag. The pattern repeats
        ''' for every suffix below.
        ''' </summary>
        Public Property VarAumVal14() As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal14Column), dtIMP_072.VarAumVal14Column.ColumnName, False))
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtIMP_072.VarAumVal14Column), Value, dtIMP_072.VarAumVal14Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarAumVal14(ByVal bolNegative As Boolean) As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal14Column), dtIMP_072.VarAumVal14Column.ColumnName, bolNegative))
            End Get
        End Property
        Public Property VarAumCod15() As String
            Get
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod15Column), dtIMP_072.VarAumCod15Column.ColumnName))
            End Get
            Set(Value As String)
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod15Column), Value, dtIMP_072.VarAumCod15Column.ColumnName)
            End Set
        End Property
        Public Property VarAumVal15() As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal15Column), dtIMP_072.VarAumVal15Column.ColumnName, False))
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtIMP_072.VarAumVal15Column), Value, dtIMP_072.VarAumVal15Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarAumVal15(ByVal bolNegative As Boolean) As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal15Column), dtIMP_072.VarAumVal15Column.ColumnName, bolNegative))
            End Get
        End Property
        Public Property VarAumCod16() As String
            Get
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod16Column), dtIMP_072.VarAumCod16Column.ColumnName))
            End Get
            Set(Value As String)
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod16Column), Value, dtIMP_072.VarAumCod16Column.ColumnName)
            End Set
        End Property
        Public Property VarAumVal16() As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal16Column), dtIMP_072.VarAumVal16Column.ColumnName, False))
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtIMP_072.VarAumVal16Column), Value, dtIMP_072.VarAumVal16Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarAumVal16(ByVal bolNegative As Boolean) As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal16Column), dtIMP_072.VarAumVal16Column.ColumnName, bolNegative))
            End Get
        End Property
        Public Property VarAumCod17() As String
            Get
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod17Column), dtIMP_072.VarAumCod17Column.ColumnName))
            End Get
            Set(Value As String)
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod17Column), Value, dtIMP_072.VarAumCod17Column.ColumnName)
            End Set
        End Property
        Public Property VarAumVal17() As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal17Column), dtIMP_072.VarAumVal17Column.ColumnName, False))
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtIMP_072.VarAumVal17Column), Value, dtIMP_072.VarAumVal17Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarAumVal17(ByVal bolNegative As Boolean) As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal17Column), dtIMP_072.VarAumVal17Column.ColumnName, bolNegative))
            End Get
        End Property
        ''' <summary>
        ''' The suffixes jump from 17 to 24 and from 25 to 29. Each accessor is bound to bridator own
        ''' named column on the table, so a new suffix needs a matching column there as well as a
        ''' property here.
        ''' </summary>
        Public Property VarAumCod24() As String
            Get
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod24Column), dtIMP_072.VarAumCod24Column.ColumnName))
            End Get
            Set(Value As String)
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod24Column), Value, dtIMP_072.VarAumCod24Column.ColumnName)
            End Set
        End Property
        Public Property VarAumVal24() As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal24Column), dtIMP_072.VarAumVal24Column.ColumnName, False))
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtIMP_072.VarAumVal24Column), Value, dtIMP_072.VarAumVal24Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarAumVal24(ByVal bolNegative As Boolean) As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal24Column), dtIMP_072.VarAumVal24Column.ColumnName, bolNegative))
            End Get
        End Property
        Public Property VarAumCod25() As String
            Get
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod25Column), dtIMP_072.VarAumCod25Column.ColumnName))
            End Get
            Set(Value As String)
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod25Column), Value, dtIMP_072.VarAumCod25Column.ColumnName)
            End Set
        End Property
        Public Property VarAumVal25() As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal25Column), dtIMP_072.VarAumVal25Column.ColumnName, False))
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtIMP_072.VarAumVal25Column), Value, dtIMP_072.VarAumVal25Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarAumVal25(ByVal bolNegative As Boolean) As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal25Column), dtIMP_072.VarAumVal25Column.ColumnName, bolNegative))
            End Get
        End Property
        Public Property VarAumCod29() As String
            Get
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod29Column), dtIMP_072.VarAumCod29Column.ColumnName))
            End Get
            Set(Value As String)
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod29Column), Value, dtIMP_072.VarAumCod29Column.ColumnName)
            End Set
        End Property
        Public Property VarAumVal29() As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal29Column), dtIMP_072.VarAumVal29Column.ColumnName, False))
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtIMP_072.VarAumVal29Column), Value, dtIMP_072.VarAumVal29Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarAumVal29(ByVal bolNegative As Boolean) As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal29Column), dtIMP_072.VarAumVal29Column.ColumnName, bolNegative))
            End Get
        End Property
        Public Property VarAumCod30() As String
            Get
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod30Column), dtIMP_072.VarAumCod30Column.ColumnName))
            End Get
            Set(Value As String)
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod30Column), Value, dtIMP_072.VarAumCod30Column.ColumnName)
            End Set
        End Property
        Public Property VarAumVal30() As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal30Column), dtIMP_072.VarAumVal30Column.ColumnName, False))
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtIMP_072.VarAumVal30Column), Value, dtIMP_072.VarAumVal30Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarAumVal30(ByVal bolNegative As Boolean) As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal30Column), dtIMP_072.VarAumVal30Column.ColumnName, bolNegative))
            End Get
        End Property
        Public Property VarAumCod31() As String
            Get
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod31Column), dtIMP_072.VarAumCod31Column.ColumnName))
            End Get
            Set(Value As String)
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod31Column), Value, dtIMP_072.VarAumCod31Column.ColumnName)
            End Set
        End Property
        Public Property VarAumVal31() As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal31Column), dtIMP_072.VarAumVal31Column.ColumnName, False))
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtIMP_072.VarAumVal31Column), Value, dtIMP_072.VarAumVal31Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarAumVal31(ByVal bolNegative As Boolean) As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal31Column), dtIMP_072.VarAumVal31Column.ColumnName, bolNegative))
            End Get
        End Property
        Public Property VarAumCod32() As String
            Get
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod32Column), dtIMP_072.VarAumCod32Column.ColumnName))
            End Get
            Set(Value As String)
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod32Column), Value, dtIMP_072.VarAumCod32Column.ColumnName)
            End Set
        End Property
        Public Property VarAumVal32() As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal32Column), dtIMP_072.VarAumVal32Column.ColumnName, False))
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtIMP_072.VarAumVal32Column), Value, dtIMP_072.VarAumVal32Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarAumVal32(ByVal bolNegative As Boolean) As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal32Column), dtIMP_072.VarAumVal32Column.ColumnName, bolNegative))
            End Get
        End Property
        Public Property VarAumCod33() As String
            Get
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod33Column), dtIMP_072.VarAumCod33Column.ColumnName))
            End Get
            Set(Value As String)
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod33Column), Value, dtIMP_072.VarAumCod33Column.ColumnName)
            End Set
        End Property
        Public Property VarAumVal33() As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal33Column), dtIMP_072.VarAumVal33Column.ColumnName, False))
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtIMP_072.VarAumVal33Column), Value, dtIMP_072.VarAumVal33Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarAumVal33(ByVal bolNegative As Boolean) As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal33Column), dtIMP_072.VarAumVal33Column.ColumnName, bolNegative))
            End Get
        End Property
        Public Property VarAumCod34() As String
            Get
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod34Column), dtIMP_072.VarAumCod34Column.ColumnName))
            End Get
            Set(Value As String)
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod34Column), Value, dtIMP_072.VarAumCod34Column.ColumnName)
            End Set
        End Property
        Public Property VarAumVal34() As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal34Column), dtIMP_072.VarAumVal34Column.ColumnName, False))
            End Get
            Set(Value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtIMP_072.VarAumVal34Column), Value, dtIMP_072.VarAumVal34Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarAumVal34(ByVal bolNegative As Boolean) As Long
            Get
                Return CLng(MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarAumVal34Column), dtIMP_072.VarAumVal34Column.ColumnName, bolNegative))
            End Get
        End Property
        Public Property VarAumCod35() As String
            Get
                Return CStr(MyBase.GetFieldString(MyBase.Item(dtIMP_072.VarAumCod35Column), dtIMP_072.VarAumCod35Column.ColumnName))
            End Get
            Set(Value As String)
                MyBase.SetField(Of String)(MyBase.Item(dtIMP_072.VarAumCod35Column), Value, dtIMP_072.VarAumCod35Column.ColumnName)
            End Set
        End Property
    End Class

End Class
