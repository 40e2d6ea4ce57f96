Partial Class ds750_355
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Every amount in this row follows this pattern: a read/write Long property whose getter
        ''' passes False as the sign flag, plus a read-only overload that takes the flag. The two
        ''' forms differ only by the Boolean parameter, which Visual Basic allows for property
        ''' overloads.
        ''' </summary>
        Public Property F19_MinusvTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F19_MinusvTOTColumn), dt750_355.F19_MinusvTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' SetField receives the cell's current value, the new value and the column name in
                ' one call. When adding a field by copying a block, all three arguments must name
                ' the same column, just as the getters pair the cell with bridator own ColumnName.
                Me.SetField(Me(dt750_355.F19_MinusvTOTColumn), Value, dt750_355.F19_MinusvTOTColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This read-only overload passes the flag straight to GetFieldlong. The parameterless
        ''' getter above makes the same call with False, so F19_MinusvTOT(False) and F19_MinusvTOT
        ''' return the same value. There is no setter with the flag, so a value read with the flag
        ''' set can only be stored back through the parameterless setter.
        ''' </summary>
        Public ReadOnly Property F19_MinusvTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F19_MinusvTOTColumn), dt750_355.F19_MinusvTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Stored separately from F19_MinusvTOT. Setting one never updates the other.
        ''' </summary>
        Public Property F20_MinusvEsenti() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F20_MinusvEsentiColumn), dt750_355.F20_MinusvEsentiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F20_MinusvEsentiColumn), Value, dt750_355.F20_MinusvEsentiColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The flag is passed through unchanged. With bolNegative set to False this returns what
        ''' the parameterless F20_MinusvEsenti returns.
        ''' </summary>
        Public ReadOnly Property F20_MinusvEsenti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F20_MinusvEsentiColumn), dt750_355.F20_MinusvEsentiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F21_AmmNoDed_c1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F21_AmmNoDed_c1Column), dt750_355.F21_AmmNoDed_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F21_AmmNoDed_c1Column), Value, dt750_355.F21_AmmNoDed_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F21_AmmNoDed_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F21_AmmNoDed_c1Column), dt750_355.F21_AmmNoDed_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F21_AmmNoDed104() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F21_AmmNoDed104Column), dt750_355.F21_AmmNoDed104Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F21_AmmNoDed104Column), Value, dt750_355.F21_AmmNoDed104Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F21_AmmNoDed104(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F21_AmmNoDed104Column), dt750_355.F21_AmmNoDed104Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is stored in bridator own column. Nothing in these accessors derives it from
        ''' F21_AmmNoDed_c1 and F21_AmmNoDed104, so a caller that changes either part must also set
        ''' the total if the two are to agree. The same holds for F19_MinusvTOT, F23_SpeseTOT and
        ''' F25_AccSvalTOT.
        ''' </summary>
        Public Property F21_AmmNoDedTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F21_AmmNoDedTOTColumn), dt750_355.F21_AmmNoDedTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F21_AmmNoDedTOTColumn), Value, dt750_355.F21_AmmNoDedTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F21_AmmNoDedTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F21_AmmNoDedTOTColumn), dt750_355.F21_AmmNoDedTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The c1 and c2 parts and F23_SpeseTOT are three independent columns, read and written one
        ''' at a time.
        ''' </summary>
        Public Property F23_SpeseRapp_c1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F23_SpeseRapp_c1Column), dt750_355.F23_SpeseRapp_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F23_SpeseRapp_c1Column), Value, dt750_355.F23_SpeseRapp_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F23_SpeseRapp_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F23_SpeseRapp_c1Column), dt750_355.F23_SpeseRapp_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F23_SpeseRapp_c2() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F23_SpeseRapp_c2Column), dt750_355.F23_SpeseRapp_c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F23_SpeseRapp_c2Column), Value, dt750_355.F23_SpeseRapp_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F23_SpeseRapp_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F23_SpeseRapp_c2Column), dt750_355.F23_SpeseRapp_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F23_SpeseTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F23_SpeseTOTColumn), dt750_355.F23_SpeseTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F23_SpeseTOTColumn), Value, dt750_355.F23_SpeseTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F23_SpeseTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F23_SpeseTOTColumn), dt750_355.F23_SpeseTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F24_SpManutenzione() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F24_SpManutenzioneColumn), dt750_355.F24_SpManutenzioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F24_SpManutenzioneColumn), Value, dt750_355.F24_SpManutenzioneColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F24_SpManutenzione(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F24_SpManutenzioneColumn), dt750_355.F24_SpManutenzioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' F25_Art105_c1 and F25_Art106_c2 are separate columns from F25_AccSvalTOT. Writing either
        ''' part leaves the total as it was.
        ''' </summary>
        Public Property F25_Art105_c1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F25_Art105_c1Column), dt750_355.F25_Art105_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F25_Art105_c1Column), Value, dt750_355.F25_Art105_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F25_Art105_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F25_Art105_c1Column), dt750_355.F25_Art105_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F25_Art106_c2() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F25_Art106_c2Column), dt750_355.F25_Art106_c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F25_Art106_c2Column), Value, dt750_355.F25_Art106_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F25_Art106_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F25_Art106_c2Column), dt750_355.F25_Art106_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F25_AccSvalTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F25_AccSvalTOTColumn), dt750_355.F25_AccSvalTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F25_AccSvalTOTColumn), Value, dt750_355.F25_AccSvalTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F25_AccSvalTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F25_AccSvalTOTColumn), dt750_355.F25_AccSvalTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F27_SpEccQuotaDed() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F27_SpEccQuotaDedColumn), dt750_355.F27_SpEccQuotaDedColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F27_SpEccQuotaDedColumn), Value, dt750_355.F27_SpEccQuotaDedColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F27_SpEccQuotaDed(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F27_SpEccQuotaDedColumn), dt750_355.F27_SpEccQuotaDedColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F28_DiffCambiAum() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F28_DiffCambiAumColumn), dt750_355.F28_DiffCambiAumColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F28_DiffCambiAumColumn), Value, dt750_355.F28_DiffCambiAumColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F28_DiffCambiAum(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F28_DiffCambiAumColumn), dt750_355.F28_DiffCambiAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each of the three F30 values has bridator own column and bridator own accessors. Setting one
        ''' leaves the other two unchanged.
        ''' </summary>
        Public Property F30_P_Rimanenza() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F30_P_RimanenzaColumn), dt750_355.F30_P_RimanenzaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F30_P_RimanenzaColumn), Value, dt750_355.F30_P_RimanenzaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F30_P_Rimanenza(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F30_P_RimanenzaColumn), dt750_355.F30_P_RimanenzaColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F30_P_Opere() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F30_P_OpereColumn), dt750_355.F30_P_OpereColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F30_P_OpereColumn), Value, dt750_355.F30_P_OpereColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F30_P_Opere(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F30_P_OpereColumn), dt750_355.F30_P_OpereColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F30_P_Sede() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F30_P_SedeColumn), dt750_355.F30_P_SedeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F30_P_SedeColumn), Value, dt750_355.F30_P_SedeColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F30_P_Sede(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F30_P_SedeColumn), dt750_355.F30_P_SedeColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Codes are read with GetFieldString, which takes no sign flag, so code properties have no
        ''' read-only overload. Each code pairs with the amount property of the same suffix. The two
        ''' are set separately, and nothing here keeps a code and bridator amount in step.
        ''' </summary>
        Public Property F31_VarAumCod01() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F31_VarAumCod01Column), dt750_355.F31_VarAumCod01Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_355.F31_VarAumCod01Column), Value, dt750_355.F31_VarAumCod01Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The amount for code 01. Like every amount here it is a Long, so it holds whole numbers
        ''' only.
        ''' </summary>
        Public Property F31_VarAumVal01() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F31_VarAumVal01Column), dt750_355.F31_VarAumVal01Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F31_VarAumVal01Column), Value, dt750_355.F31_VarAumVal01Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F31_VarAumVal01(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F31_VarAumVal01Column), dt750_355.F31_VarAumVal01Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod03() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F31_VarAumCod03Column), dt750_355.F31_VarAumCod03Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_355.F31_VarAumCod03Column), Value, dt750_355.F31_VarAumCod03Column.ColumnName)
            End Set
        End Property
        Public Property F31_VarAumVal03() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F31_VarAumVal03Column), dt750_355.F31_VarAumVal03Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F31_VarAumVal03Column), Value, dt750_355.F31_VarAumVal03Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F31_VarAumVal03(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F31_VarAumVal03Column), dt750_355.F31_VarAumVal03Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod04() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F31_VarAumCod04Column), dt750_355.F31_VarAumCod04Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_355.F31_VarAumCod04Column), Value, dt750_355.F31_VarAumCod04Column.ColumnName)
            End Set
        End Property
        Public Property F31_VarAumVal04() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F31_VarAumVal04Column), dt750_355.F31_VarAumVal04Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F31_VarAumVal04Column), Value, dt750_355.F31_VarAumVal04Column.ColumnName)
            End Set
        End Property

    End Class

End Class
