Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each Long field has a read/write property and a read-only overload taking bolNegative,
        ''' both keyed to one column. When adding a field, keep all three accessors pointing at the
        ''' same column. Otherwise the signed read and the plain read would disagree about which
        ''' cell they show.
        ''' </summary>
        Public Property Q_D12() As Long
            Get
                ' Both the cell value and the name come from the same DataColumn object of
                ' dtBIL_006. If the column is renamed, the name follows, and the two cannot drift
                ' apart.
                Return GetFieldlong(Me(Me.dtBIL_006.Q_D12Column), dtBIL_006.Q_D12Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                ' Me(column) reads the current cell through the DataRow indexer. For a null cell
                ' that value is DBNull.Value. It is handed to SetField together with the new value
                ' and the column name.
                Me.SetField(Of Long)(Me(Me.dtBIL_006.Q_D12Column), Value, Me.dtBIL_006.Q_D12Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload reads the same column as Q_D12 and differs only in passing bolNegative on
        ''' to GetFieldlong. It has no setter, so writes always go through the parameterless Q_D12,
        ''' and the flag never affects what is stored.
        ''' </summary>
        Public ReadOnly Property Q_D12(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.Q_D12Column), dtBIL_006.Q_D12Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern as Q_D12. Only the column differs.
        ''' </summary>
        Public Property Q_D13() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.Q_D13Column), dtBIL_006.Q_D13Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.Q_D13Column), Value, Me.dtBIL_006.Q_D13Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_D13(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.Q_D13Column), dtBIL_006.Q_D13Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern as Q_D12. Only the column differs.
        ''' </summary>
        Public Property Q_D14() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.Q_D14Column), dtBIL_006.Q_D14Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.Q_D14Column), Value, Me.dtBIL_006.Q_D14Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_D14(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.Q_D14Column), dtBIL_006.Q_D14Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text fields have a single read/write property with no bolNegative overload. Only the
        ''' Long fields offer the signed read.
        ''' </summary>
        Public Property CommentoDAreaGeo() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_006.CommentoDAreaGeoColumn), dtBIL_006.CommentoDAreaGeoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' SetField is called with String as bridator type argument here. A Long value cannot be
                ' routed into this column through this property.
                Me.SetField(Of String)(Me(Me.dtBIL_006.CommentoDAreaGeoColumn), Value, Me.dtBIL_006.CommentoDAreaGeoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same text-field pattern as CommentoDAreaGeo, keyed to bridator own column.
        ''' </summary>
        Public Property IntroDGaranzie() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_006.IntroDGaranzieColumn), dtBIL_006.IntroDGaranzieColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_006.IntroDGaranzieColumn), Value, Me.dtBIL_006.IntroDGaranzieColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' From here the amounts repeat per band suffix D1 to D4. Each property name maps to
        ''' exactly one column of the same name plus "Column" on dtBIL_006. Keep that pairing when
        ''' copying a block, since a copied block left pointing at the previous band would read and
        ''' write the wrong band silently.
        ''' </summary>
        Public Property IpotecheD1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD1Column), dtBIL_006.IpotecheD1Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.IpotecheD1Column), Value, Me.dtBIL_006.IpotecheD1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The signed read of IpotecheD1. Passing False should match the parameterless getter,
        ''' because both call GetFieldlong on the same cell and column name; only the added argument
        ''' differs.
        ''' </summary>
        Public ReadOnly Property IpotecheD1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD1Column), dtBIL_006.IpotecheD1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PegniD1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD1Column), dtBIL_006.PegniD1Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.PegniD1Column), Value, Me.dtBIL_006.PegniD1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PegniD1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD1Column), dtBIL_006.PegniD1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PrivilegiD1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD1Column), dtBIL_006.PrivilegiD1Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.PrivilegiD1Column), Value, Me.dtBIL_006.PrivilegiD1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PrivilegiD1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD1Column), dtBIL_006.PrivilegiD1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotGaraD1 is stored in bridator own column. The shown code never derives it from IpotecheD1,
        ''' PegniD1 and PrivilegiD1, so setting those fields does not update this one.
        ''' </summary>
        Public Property TotGaraD1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD1Column), dtBIL_006.TotGaraD1Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.TotGaraD1Column), Value, Me.dtBIL_006.TotGaraD1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotGaraD1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD1Column), dtBIL_006.TotGaraD1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' NoGaraD1 is likewise stored independently. Nothing here ties it to TotGaraD1.
        ''' </summary>
        Public Property NoGaraD1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD1Column), dtBIL_006.NoGaraD1Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.NoGaraD1Column), Value, Me.dtBIL_006.NoGaraD1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property NoGaraD1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD1Column), dtBIL_006.NoGaraD1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Band D2 repeats the D1 layout column for column.
        ''' </summary>
        Public Property IpotecheD2() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD2Column), dtBIL_006.IpotecheD2Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.IpotecheD2Column), Value, Me.dtBIL_006.IpotecheD2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IpotecheD2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD2Column), dtBIL_006.IpotecheD2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PegniD2() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD2Column), dtBIL_006.PegniD2Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.PegniD2Column), Value, Me.dtBIL_006.PegniD2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PegniD2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD2Column), dtBIL_006.PegniD2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PrivilegiD2() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD2Column), dtBIL_006.PrivilegiD2Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.PrivilegiD2Column), Value, Me.dtBIL_006.PrivilegiD2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PrivilegiD2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD2Column), dtBIL_006.PrivilegiD2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Like TotGaraD1, this total is set and read on bridator own and is not recomputed from the D2
        ''' amounts.
        ''' </summary>
        Public Property TotGaraD2() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD2Column), dtBIL_006.TotGaraD2Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.TotGaraD2Column), Value, Me.dtBIL_006.TotGaraD2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotGaraD2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD2Column), dtBIL_006.TotGaraD2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NoGaraD2() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD2Column), dtBIL_006.NoGaraD2Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.NoGaraD2Column), Value, Me.dtBIL_006.NoGaraD2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property NoGaraD2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD2Column), dtBIL_006.NoGaraD2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Band D3 repeats the D1 layout column for column.
        ''' </summary>
        Public Property IpotecheD3() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD3Column), dtBIL_006.IpotecheD3Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.IpotecheD3Column), Value, Me.dtBIL_006.IpotecheD3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IpotecheD3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD3Column), dtBIL_006.IpotecheD3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PegniD3() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD3Column), dtBIL_006.PegniD3Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.PegniD3Column), Value, Me.dtBIL_006.PegniD3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PegniD3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD3Column), dtBIL_006.PegniD3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PrivilegiD3() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD3Column), dtBIL_006.PrivilegiD3Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.PrivilegiD3Column), Value, Me.dtBIL_006.PrivilegiD3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PrivilegiD3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD3Column), dtBIL_006.PrivilegiD3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Like TotGaraD1, this total is set and read on bridator own and is not recomputed from the D3
        ''' amounts.
        ''' </summary>
        Public Property TotGaraD3() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD3Column), dtBIL_006.TotGaraD3Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.TotGaraD3Column), Value, Me.dtBIL_006.TotGaraD3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotGaraD3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotGaraD3Column), dtBIL_006.TotGaraD3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NoGaraD3() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD3Column), dtBIL_006.NoGaraD3Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.NoGaraD3Column), Value, Me.dtBIL_006.NoGaraD3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property NoGaraD3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.NoGaraD3Column), dtBIL_006.NoGaraD3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Band D4 exposes Ipoteche, Pegni and Privilegi with the same accessor pattern as the
        ''' earlier bands.
        ''' </summary>
        Public Property IpotecheD4() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD4Column), dtBIL_006.IpotecheD4Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.IpotecheD4Column), Value, Me.dtBIL_006.IpotecheD4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IpotecheD4(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.IpotecheD4Column), dtBIL_006.IpotecheD4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PegniD4() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD4Column), dtBIL_006.PegniD4Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.PegniD4Column), Value, Me.dtBIL_006.PegniD4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PegniD4(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PegniD4Column), dtBIL_006.PegniD4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PrivilegiD4() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD4Column), dtBIL_006.PrivilegiD4Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dtBIL_006.PrivilegiD4Column), Value, Me.dtBIL_006.PrivilegiD4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PrivilegiD4(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.PrivilegiD4Column), dtBIL_006.PrivilegiD4Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
