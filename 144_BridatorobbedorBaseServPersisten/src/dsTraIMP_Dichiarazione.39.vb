Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    '*-----------------------------------------------------*
    '* Classe : _IMP_072Row                                 *
    '*-----------------------------------------------------*
    Partial Public Class _IMP_072Row
        Inherits DataRowBase

        Public Property SterilCoopDim() As Long
            Get
                ' Passing False keeps the plain getter equal to the overload called with False.
                ' Change both together if the default read ever has to differ, or callers using
                ' either form will see different amounts.
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.SterilCoopDimColumn), Me.dtIMP_072.SterilCoopDimColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The setter has no sign option: the Long goes to SetField as given, together with
                ' the column name, the same way for every column in this class.
                Me.SetField(Me.Item(Me.dtIMP_072.SterilCoopDimColumn), Value, Me.dtIMP_072.SterilCoopDimColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload differs from the plain property only by bolNegative, which goes straight
        ''' to GetFieldlong. It is read-only, so values are always written through the parameterless
        ''' SterilCoopDim and stored with whatever sign the caller gives; any sign option applies on
        ''' read only. SterilCoopDim(False) returns the same as SterilCoopDim.
        ''' </summary>
        Public ReadOnly Property SterilCoopDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.SterilCoopDimColumn), Me.dtIMP_072.SterilCoopDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Codes are strings read through GetFieldString and have no bolNegative overload; only the
        ''' Long amounts can be read with that option.
        ''' </summary>
        Public Property VarDimCod01() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_072.VarDimCod01Column), Me.dtIMP_072.VarDimCod01Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimCod01Column), Value, Me.dtIMP_072.VarDimCod01Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each numbered value follows the SterilCoopDim pattern: a read-write property that passes
        ''' False, plus a read-only overload that forwards bolNegative.
        ''' </summary>
        Public Property VarDimVal01() As Long
            Get
                ' For example, with bolNegative fixed at False, VarDimVal01 and VarDimVal01(False)
                ' return the same amount for the same stored value.
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal01Column), Me.dtIMP_072.VarDimVal01Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimVal01Column), Value, Me.dtIMP_072.VarDimVal01Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only: assigning to VarDimVal01(True) or VarDimVal01(False) does not compile, so
        ''' writes must go through the parameterless VarDimVal01.
        ''' </summary>
        Public ReadOnly Property VarDimVal01(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal01Column), Me.dtIMP_072.VarDimVal01Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod02() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_072.VarDimCod02Column), Me.dtIMP_072.VarDimCod02Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimCod02Column), Value, Me.dtIMP_072.VarDimCod02Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal02() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal02Column), Me.dtIMP_072.VarDimVal02Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimVal02Column), Value, Me.dtIMP_072.VarDimVal02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal02(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal02Column), Me.dtIMP_072.VarDimVal02Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod03() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_072.VarDimCod03Column), Me.dtIMP_072.VarDimCod03Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimCod03Column), Value, Me.dtIMP_072.VarDimCod03Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Flags are Short and read through GetFieldShort, which takes no negative option, unlike
        ''' the Long amounts. A value that does not fit in a Short cannot be assigned here.
        ''' </summary>
        Public Property FlagCod03() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_072.FlagCod03Column), Me.dtIMP_072.FlagCod03Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me.Item(Me.dtIMP_072.FlagCod03Column), Value, Me.dtIMP_072.FlagCod03Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' FlagCod03 sits between VarDimCod03 and this value, but the Long accessors for slot 03
        ''' keep the same getter, setter and overload shape as the other slots.
        ''' </summary>
        Public Property VarDimVal03() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal03Column), Me.dtIMP_072.VarDimVal03Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimVal03Column), Value, Me.dtIMP_072.VarDimVal03Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal03(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal03Column), Me.dtIMP_072.VarDimVal03Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod04() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_072.VarDimCod04Column), Me.dtIMP_072.VarDimCod04Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimCod04Column), Value, Me.dtIMP_072.VarDimCod04Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal04() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal04Column), Me.dtIMP_072.VarDimVal04Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimVal04Column), Value, Me.dtIMP_072.VarDimVal04Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal04(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal04Column), Me.dtIMP_072.VarDimVal04Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod05() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_072.VarDimCod05Column), Me.dtIMP_072.VarDimCod05Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimCod05Column), Value, Me.dtIMP_072.VarDimCod05Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal05() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal05Column), Me.dtIMP_072.VarDimVal05Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimVal05Column), Value, Me.dtIMP_072.VarDimVal05Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal05(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal05Column), Me.dtIMP_072.VarDimVal05Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod06() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_072.VarDimCod06Column), Me.dtIMP_072.VarDimCod06Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimCod06Column), Value, Me.dtIMP_072.VarDimCod06Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal06() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal06Column), Me.dtIMP_072.VarDimVal06Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimVal06Column), Value, Me.dtIMP_072.VarDimVal06Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal06(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal06Column), Me.dtIMP_072.VarDimVal06Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod07() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_072.VarDimCod07Column), Me.dtIMP_072.VarDimCod07Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimCod07Column), Value, Me.dtIMP_072.VarDimCod07Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal07() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal07Column), Me.dtIMP_072.VarDimVal07Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimVal07Column), Value, Me.dtIMP_072.VarDimVal07Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal07(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal07Column), Me.dtIMP_072.VarDimVal07Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod08() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_072.VarDimCod08Column), Me.dtIMP_072.VarDimCod08Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimCod08Column), Value, Me.dtIMP_072.VarDimCod08Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal08() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal08Column), Me.dtIMP_072.VarDimVal08Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimVal08Column), Value, Me.dtIMP_072.VarDimVal08Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal08(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal08Column), Me.dtIMP_072.VarDimVal08Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The numeric suffixes jump from 08 to 11, so code that builds property or column names
        ''' from an index must skip 09 and 10 rather than count straight from 01 to 15.
        ''' </summary>
        Public Property VarDimCod11() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_072.VarDimCod11Column), Me.dtIMP_072.VarDimCod11Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimCod11Column), Value, Me.dtIMP_072.VarDimCod11Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal11() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal11Column), Me.dtIMP_072.VarDimVal11Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimVal11Column), Value, Me.dtIMP_072.VarDimVal11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal11(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal11Column), Me.dtIMP_072.VarDimVal11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod12() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_072.VarDimCod12Column), Me.dtIMP_072.VarDimCod12Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimCod12Column), Value, Me.dtIMP_072.VarDimCod12Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This flag sits between VarDimCod12 and VarDimVal12 yet carries the suffix 10, so refer
        ''' to it by bridator exact name and not by bridator position in the numbered sequence.
        ''' </summary>
        Public Property FlagIrapVirtuale10() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_072.FlagIrapVirtuale10Column), Me.dtIMP_072.FlagIrapVirtuale10Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me.Item(Me.dtIMP_072.FlagIrapVirtuale10Column), Value, Me.dtIMP_072.FlagIrapVirtuale10Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal12() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal12Column), Me.dtIMP_072.VarDimVal12Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimVal12Column), Value, Me.dtIMP_072.VarDimVal12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal12(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal12Column), Me.dtIMP_072.VarDimVal12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod13() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_072.VarDimCod13Column), Me.dtIMP_072.VarDimCod13Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimCod13Column), Value, Me.dtIMP_072.VarDimCod13Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal13() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal13Column), Me.dtIMP_072.VarDimVal13Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimVal13Column), Value, Me.dtIMP_072.VarDimVal13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal13(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal13Column), Me.dtIMP_072.VarDimVal13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod14() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_072.VarDimCod14Column), Me.dtIMP_072.VarDimCod14Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimCod14Column), Value, Me.dtIMP_072.VarDimCod14Column.ColumnName)
            End Set
        End Property

        Public Property VarDimVal14() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal14Column), Me.dtIMP_072.VarDimVal14Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimVal14Column), Value, Me.dtIMP_072.VarDimVal14Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimVal14(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.VarDimVal14Column), Me.dtIMP_072.VarDimVal14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod15() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_072.VarDimCod15Column), Me.dtIMP_072.VarDimCod15Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dtIMP_072.VarDimCod15Column), Value, Me.dtIMP_072.VarDimCod15Column.ColumnName)
            End Set
        End Property


    End Class

End Class
