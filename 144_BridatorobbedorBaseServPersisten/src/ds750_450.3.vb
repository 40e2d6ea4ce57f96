Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_450
  Inherits DataSetBase

    Partial Public Class _750_450Row
        Inherits DataRowBase

#Region " I_IAccDovRid "
        ''' <summary>
        ''' Each decimal field comes as a pair: this read/write property without parameters, and a
        ''' read-only overload that takes bolNegative. VB tells the two apart by their argument
        ''' lists.
        ''' </summary>
        Public Property I_IAccDovRid() As Decimal
            Get
                ' The cell value is fetched through the row indexer before GetFieldDec runs. The
                ' helper receives that value together with the column name, not the value alone.
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IAccDovRidColumn), Me.dt750_450.I_IAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                ' SetField receives the cell's current value, the new value and the column name,
                ' in that order. The type argument fixes the value type to Decimal for this
                ' column.
                Me.SetField(Of Decimal)(Me(Me.dt750_450.I_IAccDovRidColumn), Value, Me.dt750_450.I_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Sign handling exists only on the read side. This overload has no setter, so an
        ''' assignment such as I_IAccDovRid(True) = x does not compile, and all writes go through
        ''' the form without parameters.
        ''' </summary>
        Public ReadOnly Property I_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                ' This does the same lookup as the plain getter, with bolNegative passed on as a
                ' third argument. The two getters differ in nothing else.
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IAccDovRidColumn), Me.dt750_450.I_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " I_IIAccDovRid "
        Public Property I_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IIAccDovRidColumn), Me.dt750_450.I_IIAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.I_IIAccDovRidColumn), Value, Me.dt750_450.I_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IIAccDovRidColumn), Me.dt750_450.I_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " I_IAccDaVersRid "
        Public Property I_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IAccDaVersRidColumn), Me.dt750_450.I_IAccDaVersRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.I_IAccDaVersRidColumn), Value, Me.dt750_450.I_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IAccDaVersRidColumn), Me.dt750_450.I_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " I_IIAccDaVersRid "
        Public Property I_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IIAccDaVersRidColumn), Me.dt750_450.I_IIAccDaVersRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.I_IIAccDaVersRidColumn), Value, Me.dt750_450.I_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.I_IIAccDaVersRidColumn), Me.dt750_450.I_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " Q_IAccDaVer_Vers "
        ''' <summary>
        ''' The Q_, W2_ and W_ groups each start with three text fields, followed by their decimal
        ''' fields. The I_ group has only the four decimal fields above. Text fields have no
        ''' bolNegative overload and read through GetFieldString rather than GetFieldDec.
        ''' </summary>
        Public Property Q_IAccDaVer_Vers() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.Q_IAccDaVer_VersColumn), Me.dt750_450.Q_IAccDaVer_VersColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Because the type argument is String, a Nothing passed in reaches SetField
                ' unchanged. Whatever is stored in that case is decided there.
                Me.SetField(Of String)(Me(Me.dt750_450.Q_IAccDaVer_VersColumn), Value, Me.dt750_450.Q_IAccDaVer_VersColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " Q_Ridetermina_I "
        Public Property Q_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.Q_Ridetermina_IColumn), Me.dt750_450.Q_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.Q_Ridetermina_IColumn), Value, Me.dt750_450.Q_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " Q_Ridetermina "
        Public Property Q_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.Q_RideterminaColumn), Me.dt750_450.Q_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.Q_RideterminaColumn), Value, Me.dt750_450.Q_RideterminaColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " Q_AccRid "
        ''' <summary>
        ''' The Q_ group carries AccRid, which the I_ group lacks, and then repeats the four I_
        ''' decimal field names against bridator own columns.
        ''' </summary>
        Public Property Q_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_AccRidColumn), Me.dt750_450.Q_AccRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.Q_AccRidColumn), Value, Me.dt750_450.Q_AccRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_AccRidColumn), Me.dt750_450.Q_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " Q_IAccDovRid "
        Public Property Q_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IAccDovRidColumn), Me.dt750_450.Q_IAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.Q_IAccDovRidColumn), Value, Me.dt750_450.Q_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IAccDovRidColumn), Me.dt750_450.Q_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " Q_IIAccDovRid "
        Public Property Q_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IIAccDovRidColumn), Me.dt750_450.Q_IIAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.Q_IIAccDovRidColumn), Value, Me.dt750_450.Q_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IIAccDovRidColumn), Me.dt750_450.Q_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " Q_IAccDaVersRid "
        Public Property Q_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IAccDaVersRidColumn), Me.dt750_450.Q_IAccDaVersRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.Q_IAccDaVersRidColumn), Value, Me.dt750_450.Q_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IAccDaVersRidColumn), Me.dt750_450.Q_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " Q_IIAccDaVersRid "
        Public Property Q_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IIAccDaVersRidColumn), Me.dt750_450.Q_IIAccDaVersRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.Q_IIAccDaVersRidColumn), Value, Me.dt750_450.Q_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.Q_IIAccDaVersRidColumn), Me.dt750_450.Q_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W2_IAccDaVers_Vers "
        ''' <summary>
        ''' The W2_ and W_ groups spell this field IAccDaVers_Vers, while the Q_ group uses
        ''' IAccDaVer_Vers. The table's column properties use the same spellings, so each lookup has
        ''' to match bridator group exactly.
        ''' </summary>
        Public Property W2_IAccDaVers_Vers() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W2_IAccDaVers_VersColumn), Me.dt750_450.W2_IAccDaVers_VersColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.W2_IAccDaVers_VersColumn), Value, Me.dt750_450.W2_IAccDaVers_VersColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " W2_Ridetermina_I "
        Public Property W2_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W2_Ridetermina_IColumn), Me.dt750_450.W2_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.W2_Ridetermina_IColumn), Value, Me.dt750_450.W2_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " W2_Ridetermina "
        Public Property W2_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W2_RideterminaColumn), Me.dt750_450.W2_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.W2_RideterminaColumn), Value, Me.dt750_450.W2_RideterminaColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " W2_AccRid "
        ''' <summary>
        ''' The W2_ decimal fields mirror the Q_ ones one for one, each with bridator own column. A value
        ''' set through a Q_ property does not show up in the matching W2_ property.
        ''' </summary>
        Public Property W2_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_AccRidColumn), Me.dt750_450.W2_AccRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W2_AccRidColumn), Value, Me.dt750_450.W2_AccRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property W2_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_AccRidColumn), Me.dt750_450.W2_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W2_IAccDovRid "
        Public Property W2_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IAccDovRidColumn), Me.dt750_450.W2_IAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W2_IAccDovRidColumn), Value, Me.dt750_450.W2_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property W2_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IAccDovRidColumn), Me.dt750_450.W2_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W2_IIAccDovRid "
        Public Property W2_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IIAccDovRidColumn), Me.dt750_450.W2_IIAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W2_IIAccDovRidColumn), Value, Me.dt750_450.W2_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property W2_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IIAccDovRidColumn), Me.dt750_450.W2_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W2_IAccDaVersRid "
        Public Property W2_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IAccDaVersRidColumn), Me.dt750_450.W2_IAccDaVersRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W2_IAccDaVersRidColumn), Value, Me.dt750_450.W2_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property W2_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IAccDaVersRidColumn), Me.dt750_450.W2_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W2_IIAccDaVersRid "
        Public Property W2_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IIAccDaVersRidColumn), Me.dt750_450.W2_IIAccDaVersRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W2_IIAccDaVersRidColumn), Value, Me.dt750_450.W2_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property W2_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W2_IIAccDaVersRidColumn), Me.dt750_450.W2_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W_IAccDaVers_Vers "
        Public Property W_IAccDaVers_Vers() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W_IAccDaVers_VersColumn), Me.dt750_450.W_IAccDaVers_VersColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.W_IAccDaVers_VersColumn), Value, Me.dt750_450.W_IAccDaVers_VersColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " W_Ridetermina_I "
        Public Property W_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W_Ridetermina_IColumn), Me.dt750_450.W_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.W_Ridetermina_IColumn), Value, Me.dt750_450.W_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " W_Ridetermina "
        Public Property W_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W_RideterminaColumn), Me.dt750_450.W_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_450.W_RideterminaColumn), Value, Me.dt750_450.W_RideterminaColumn.ColumnName)
            End Set
        End Property
#End Region

#Region " W_AccRid "
        Public Property W_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_AccRidColumn), Me.dt750_450.W_AccRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W_AccRidColumn), Value, Me.dt750_450.W_AccRidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property W_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_AccRidColumn), Me.dt750_450.W_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region " W_IAccDovRid "
        ''' <summary>
        ''' This is the last field of the W_ group. It is the only decimal field here without a
        ''' bolNegative overload, so no sign-handled read of it exists in this row.
        ''' </summary>
        Public Property W_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IAccDovRidColumn), Me.dt750_450.W_IAccDovRidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W_IAccDovRidColumn), Value, Me.dt750_450.W_IAccDovRidColumn.ColumnName)
            End Set
        End Property
#End Region

    End Class

End Class
