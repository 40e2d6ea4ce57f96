Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each amount line has two members: a read/write property and a read-only overload of the
        ''' same name that takes bolNegative. A call with no argument binds to this property.
        ''' Assignments can only go through this property, because the overload has no setter.
        ''' </summary>
        Public Property IpotecheD9() As Long
            Get
                ' The plain getter passes False. So IpotecheD9 and IpotecheD9(False) return the
                ' same amount: a stored 1500 reads as 1500 from both.
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD9Column), Me.dtBIL_006.IpotecheD9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The cell and the column name are passed as separate arguments, and nothing here
                ' checks that they match. When copying a pair for another line, change every
                ' column reference in the getter, the setter and the overload together.
                SetField(Me(Me.dtBIL_006.IpotecheD9Column), value, Me.dtBIL_006.IpotecheD9Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The sign flag exists only on the read side. The value written through the setter is the
        ''' one the overload starts from.
        ''' </summary>
        Public ReadOnly Property IpotecheD9(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is forwarded unchanged. Whether and how the sign is applied is
                ' decided in GetFieldlong, not in this row class.
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD9Column), Me.dtBIL_006.IpotecheD9Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The same pair repeats for Ipoteche, Pegni, Privilegi, TotGara and NoGara. The suffix
        ''' picks the column set: D9, D10, D11, D11b or D12. Each member forwards to the column of
        ''' exactly the same name, so renaming a property or a column on one side alone breaks the
        ''' pairing.
        ''' </summary>
        Public Property PegniD9() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD9Column), Me.dtBIL_006.PegniD9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.PegniD9Column), value, Me.dtBIL_006.PegniD9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PegniD9(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD9Column), Me.dtBIL_006.PegniD9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PrivilegiD9() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD9Column), Me.dtBIL_006.PrivilegiD9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.PrivilegiD9Column), value, Me.dtBIL_006.PrivilegiD9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PrivilegiD9(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD9Column), Me.dtBIL_006.PrivilegiD9Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotGara is stored in bridator own column like the other lines. Nothing in this class derives
        ''' it from Ipoteche, Pegni or Privilegi, so setting those does not change it.
        ''' </summary>
        Public Property TotGaraD9() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD9Column), Me.dtBIL_006.TotGaraD9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.TotGaraD9Column), value, Me.dtBIL_006.TotGaraD9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotGaraD9(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD9Column), Me.dtBIL_006.TotGaraD9Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' NoGara is also an independent column. Writing the other lines or TotGara leaves it as it
        ''' was.
        ''' </summary>
        Public Property NoGaraD9() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD9Column), Me.dtBIL_006.NoGaraD9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.NoGaraD9Column), value, Me.dtBIL_006.NoGaraD9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NoGaraD9(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD9Column), Me.dtBIL_006.NoGaraD9Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The D10 set mirrors D9 member for member. Only the column references differ, so a change
        ''' to one set's access pattern should be repeated in every set.
        ''' </summary>
        Public Property IpotecheD10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD10Column), Me.dtBIL_006.IpotecheD10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.IpotecheD10Column), value, Me.dtBIL_006.IpotecheD10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IpotecheD10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD10Column), Me.dtBIL_006.IpotecheD10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PegniD10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD10Column), Me.dtBIL_006.PegniD10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.PegniD10Column), value, Me.dtBIL_006.PegniD10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PegniD10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD10Column), Me.dtBIL_006.PegniD10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PrivilegiD10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD10Column), Me.dtBIL_006.PrivilegiD10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.PrivilegiD10Column), value, Me.dtBIL_006.PrivilegiD10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PrivilegiD10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD10Column), Me.dtBIL_006.PrivilegiD10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotGaraD10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD10Column), Me.dtBIL_006.TotGaraD10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.TotGaraD10Column), value, Me.dtBIL_006.TotGaraD10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotGaraD10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD10Column), Me.dtBIL_006.TotGaraD10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NoGaraD10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD10Column), Me.dtBIL_006.NoGaraD10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.NoGaraD10Column), value, Me.dtBIL_006.NoGaraD10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NoGaraD10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD10Column), Me.dtBIL_006.NoGaraD10Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The D11 set follows the same layout. Amounts are Long, so any whole value up to
        ''' 9,223,372,036,854,775,807 fits without overflow at this layer.
        ''' </summary>
        Public Property IpotecheD11() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD11Column), Me.dtBIL_006.IpotecheD11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.IpotecheD11Column), value, Me.dtBIL_006.IpotecheD11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IpotecheD11(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD11Column), Me.dtBIL_006.IpotecheD11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PegniD11() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD11Column), Me.dtBIL_006.PegniD11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.PegniD11Column), value, Me.dtBIL_006.PegniD11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PegniD11(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD11Column), Me.dtBIL_006.PegniD11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PrivilegiD11() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD11Column), Me.dtBIL_006.PrivilegiD11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.PrivilegiD11Column), value, Me.dtBIL_006.PrivilegiD11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PrivilegiD11(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD11Column), Me.dtBIL_006.PrivilegiD11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotGaraD11() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD11Column), Me.dtBIL_006.TotGaraD11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.TotGaraD11Column), value, Me.dtBIL_006.TotGaraD11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotGaraD11(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD11Column), Me.dtBIL_006.TotGaraD11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NoGaraD11() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD11Column), Me.dtBIL_006.NoGaraD11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.NoGaraD11Column), value, Me.dtBIL_006.NoGaraD11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NoGaraD11(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD11Column), Me.dtBIL_006.NoGaraD11Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' D11b has bridator own columns and is not an alias of D11. Writing IpotecheD11 leaves
        ''' IpotecheD11b unchanged, and the reverse is also true.
        ''' </summary>
        Public Property IpotecheD11b() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD11bColumn), Me.dtBIL_006.IpotecheD11bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.IpotecheD11bColumn), value, Me.dtBIL_006.IpotecheD11bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IpotecheD11b(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD11bColumn), Me.dtBIL_006.IpotecheD11bColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PegniD11b() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD11bColumn), Me.dtBIL_006.PegniD11bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.PegniD11bColumn), value, Me.dtBIL_006.PegniD11bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PegniD11b(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD11bColumn), Me.dtBIL_006.PegniD11bColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PrivilegiD11b() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD11bColumn), Me.dtBIL_006.PrivilegiD11bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.PrivilegiD11bColumn), value, Me.dtBIL_006.PrivilegiD11bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PrivilegiD11b(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD11bColumn), Me.dtBIL_006.PrivilegiD11bColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotGaraD11b() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD11bColumn), Me.dtBIL_006.TotGaraD11bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.TotGaraD11bColumn), value, Me.dtBIL_006.TotGaraD11bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotGaraD11b(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD11bColumn), Me.dtBIL_006.TotGaraD11bColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NoGaraD11b() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD11bColumn), Me.dtBIL_006.NoGaraD11bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.NoGaraD11bColumn), value, Me.dtBIL_006.NoGaraD11bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NoGaraD11b(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD11bColumn), Me.dtBIL_006.NoGaraD11bColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' For the D12 set, this class provides accessors for Ipoteche and Pegni.
        ''' </summary>
        Public Property IpotecheD12() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD12Column), Me.dtBIL_006.IpotecheD12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.IpotecheD12Column), value, Me.dtBIL_006.IpotecheD12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IpotecheD12(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD12Column), Me.dtBIL_006.IpotecheD12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PegniD12() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD12Column), Me.dtBIL_006.PegniD12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.PegniD12Column), value, Me.dtBIL_006.PegniD12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PegniD12(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD12Column), Me.dtBIL_006.PegniD12Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
