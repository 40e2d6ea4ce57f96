Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' A Short flag stored next to the Q_RiasAmmo amount. Each setter in this class passes only
        ''' bridator own column to SetField, so writing an amount leaves bridator _Calc flag unchanged, and
        ''' writing a flag leaves bridator amount unchanged.
        ''' </summary>
        Public Property Q_RiasAmmo_Calc() As Short
            Get
                ' The same column appears twice: once to read the cell and once by name. Both
                ' references must name the same column, so change them together when copying this
                ' pattern. Reading through the DataRow indexer throws if the row is deleted or the
                ' column belongs to another table.
                Return GetFieldShort(Me(Me.dtIMP_035.Q_RiasAmmo_CalcColumn), Me.dtIMP_035.Q_RiasAmmo_CalcColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This setter does no range check of bridator own, so any Short value the caller gives
                ' is passed to SetField.
                Me.SetField(Me(Me.dtIMP_035.Q_RiasAmmo_CalcColumn), value, Me.dtIMP_035.Q_RiasAmmo_CalcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The plain getter passes False for bolNegative, so Q_RiasAmmo and Q_RiasAmmo(False)
        ''' always return the same value. Only the overload that takes an argument can ask for the
        ''' other reading.
        ''' </summary>
        Public Property Q_RiasAmmo() As Decimal
            Get
                ' Converting the raw cell, including an empty one, is left entirely to
                ' GetFieldDec. This property adds no default of bridator own.
                Return GetFieldDec(Me(Me.dtIMP_035.Q_RiasAmmoColumn), Me.dtIMP_035.Q_RiasAmmoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtIMP_035.Q_RiasAmmoColumn), value, Me.dtIMP_035.Q_RiasAmmoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This form is read-only because the sign option applies only when reading. Values are
        ''' written through the parameterless property. Visual Basic lets a parameterized property
        ''' overload a parameterless one of the same name, and callers choose the form by whether
        ''' they pass an argument.
        ''' </summary>
        Public ReadOnly Property Q_RiasAmmo(ByVal bolNegative As Boolean) As Decimal
            Get
                ' bolNegative is forwarded unchanged. Bridator effect is decided by GetFieldDec, not by
                ' this row.
                Return GetFieldDec(Me(Me.dtIMP_035.Q_RiasAmmoColumn), Me.dtIMP_035.Q_RiasAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The land flag has the same shape as Q_RiasAmmo_Calc: a Short read and written
        ''' independently of the Q_RiasTerr amount.
        ''' </summary>
        Public Property Q_RiasTerr_Calc() As Short
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Q_RiasTerr_CalcColumn), Me.dtIMP_035.Q_RiasTerr_CalcColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_035.Q_RiasTerr_CalcColumn), value, Me.dtIMP_035.Q_RiasTerr_CalcColumn.ColumnName)
            End Set
        End Property

        Public Property Q_RiasTerr() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_RiasTerrColumn), Me.dtIMP_035.Q_RiasTerrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtIMP_035.Q_RiasTerrColumn), value, Me.dtIMP_035.Q_RiasTerrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_RiasTerr(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_RiasTerrColumn), Me.dtIMP_035.Q_RiasTerrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The balances flag follows the same pattern: a Short stored apart from Q_RiasSaldi.
        ''' </summary>
        Public Property Q_RiasSaldi_Calc() As Short
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Q_RiasSaldi_CalcColumn), Me.dtIMP_035.Q_RiasSaldi_CalcColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_035.Q_RiasSaldi_CalcColumn), value, Me.dtIMP_035.Q_RiasSaldi_CalcColumn.ColumnName)
            End Set
        End Property

        Public Property Q_RiasSaldi() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_RiasSaldiColumn), Me.dtIMP_035.Q_RiasSaldiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtIMP_035.Q_RiasSaldiColumn), value, Me.dtIMP_035.Q_RiasSaldiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_RiasSaldi(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_RiasSaldiColumn), Me.dtIMP_035.Q_RiasSaldiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q_BeniInde has no _Calc flag in this row. Like the other amounts, it has a plain
        ''' read/write form and a read-only form with the sign option.
        ''' </summary>
        Public Property Q_BeniInde() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_BeniIndeColumn), Me.dtIMP_035.Q_BeniIndeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtIMP_035.Q_BeniIndeColumn), value, Me.dtIMP_035.Q_BeniIndeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_BeniInde(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_BeniIndeColumn), Me.dtIMP_035.Q_BeniIndeColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Note the double s in RiassQuo, unlike the Rias prefix used by the other fields.
        ''' Accessors bind to the table's column members by these exact names.
        ''' </summary>
        Public Property Q_RiassQuo_Calc() As Short
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Q_RiassQuo_CalcColumn), Me.dtIMP_035.Q_RiassQuo_CalcColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_035.Q_RiassQuo_CalcColumn), value, Me.dtIMP_035.Q_RiassQuo_CalcColumn.ColumnName)
            End Set
        End Property

        Public Property Q_RiassQuo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_RiassQuoColumn), Me.dtIMP_035.Q_RiassQuoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtIMP_035.Q_RiassQuoColumn), value, Me.dtIMP_035.Q_RiassQuoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_RiassQuo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_RiassQuoColumn), Me.dtIMP_035.Q_RiassQuoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' AmmTerFab_Calc is a flag with no matching amount property in this row.
        ''' </summary>
        Public Property AmmTerFab_Calc() As Short
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.AmmTerFab_CalcColumn), Me.dtIMP_035.AmmTerFab_CalcColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_035.AmmTerFab_CalcColumn), value, Me.dtIMP_035.AmmTerFab_CalcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Q_IndeDipDed also has no _Calc flag here. Only bridator amount is stored, with the usual
        ''' plain and signed reads.
        ''' </summary>
        Public Property Q_IndeDipDed() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_IndeDipDedColumn), Me.dtIMP_035.Q_IndeDipDedColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtIMP_035.Q_IndeDipDedColumn), value, Me.dtIMP_035.Q_IndeDipDedColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_IndeDipDed(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_IndeDipDedColumn), Me.dtIMP_035.Q_IndeDipDedColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Calc_A_9_r2 is paired with Riasso_A_9Min1, and Calc_A_9_r3 with Riasso_A_9Min1b. The
        ''' same r2/Min1 and r3/Min1b layout repeats for the B_9 and C_9 groups and begins again for
        ''' A_10.
        ''' </summary>
        Public Property Calc_A_9_r2() As Short
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Calc_A_9_r2Column), Me.dtIMP_035.Calc_A_9_r2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_035.Calc_A_9_r2Column), value, Me.dtIMP_035.Calc_A_9_r2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Like every amount here, this is written as Decimal and read through GetFieldDec with
        ''' bolNegative set to False unless the overload is used.
        ''' </summary>
        Public Property Riasso_A_9Min1() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_A_9Min1Column), Me.dtIMP_035.Riasso_A_9Min1Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtIMP_035.Riasso_A_9Min1Column), value, Me.dtIMP_035.Riasso_A_9Min1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Riasso_A_9Min1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_A_9Min1Column), Me.dtIMP_035.Riasso_A_9Min1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Calc_A_9_r3() As Short
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Calc_A_9_r3Column), Me.dtIMP_035.Calc_A_9_r3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_035.Calc_A_9_r3Column), value, Me.dtIMP_035.Calc_A_9_r3Column.ColumnName)
            End Set
        End Property

        Public Property Riasso_A_9Min1b() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_A_9Min1bColumn), Me.dtIMP_035.Riasso_A_9Min1bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtIMP_035.Riasso_A_9Min1bColumn), value, Me.dtIMP_035.Riasso_A_9Min1bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Riasso_A_9Min1b(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_A_9Min1bColumn), Me.dtIMP_035.Riasso_A_9Min1bColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Group B uses the same flag and amount shape as group A. Only the column members differ,
        ''' so a copied accessor must have every A in bridator column names changed to B.
        ''' </summary>
        Public Property Calc_B_9_r2() As Short
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Calc_B_9_r2Column), Me.dtIMP_035.Calc_B_9_r2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_035.Calc_B_9_r2Column), value, Me.dtIMP_035.Calc_B_9_r2Column.ColumnName)
            End Set
        End Property

        Public Property Riasso_B_9Min1() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_B_9Min1Column), Me.dtIMP_035.Riasso_B_9Min1Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtIMP_035.Riasso_B_9Min1Column), value, Me.dtIMP_035.Riasso_B_9Min1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Riasso_B_9Min1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_B_9Min1Column), Me.dtIMP_035.Riasso_B_9Min1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Calc_B_9_r3() As Short
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Calc_B_9_r3Column), Me.dtIMP_035.Calc_B_9_r3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_035.Calc_B_9_r3Column), value, Me.dtIMP_035.Calc_B_9_r3Column.ColumnName)
            End Set
        End Property

        Public Property Riasso_B_9Min1b() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_B_9Min1bColumn), Me.dtIMP_035.Riasso_B_9Min1bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtIMP_035.Riasso_B_9Min1bColumn), value, Me.dtIMP_035.Riasso_B_9Min1bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Riasso_B_9Min1b(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_B_9Min1bColumn), Me.dtIMP_035.Riasso_B_9Min1bColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The same applies to group C: each Calc_C and Riasso_C accessor must reference bridator own C
        ''' column in both the value and the name argument.
        ''' </summary>
        Public Property Calc_C_9_r2() As Short
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Calc_C_9_r2Column), Me.dtIMP_035.Calc_C_9_r2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_035.Calc_C_9_r2Column), value, Me.dtIMP_035.Calc_C_9_r2Column.ColumnName)
            End Set
        End Property

        Public Property Riasso_C_9Min1() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_C_9Min1Column), Me.dtIMP_035.Riasso_C_9Min1Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtIMP_035.Riasso_C_9Min1Column), value, Me.dtIMP_035.Riasso_C_9Min1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Riasso_C_9Min1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_C_9Min1Column), Me.dtIMP_035.Riasso_C_9Min1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Calc_C_9_r3() As Short
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Calc_C_9_r3Column), Me.dtIMP_035.Calc_C_9_r3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_035.Calc_C_9_r3Column), value, Me.dtIMP_035.Calc_C_9_r3Column.ColumnName)
            End Set
        End Property

        Public Property Riasso_C_9Min1b() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_C_9Min1bColumn), Me.dtIMP_035.Riasso_C_9Min1bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtIMP_035.Riasso_C_9Min1bColumn), value, Me.dtIMP_035.Riasso_C_9Min1bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Riasso_C_9Min1b(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_C_9Min1bColumn), Me.dtIMP_035.Riasso_C_9Min1bColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The 10 group reuses the 9 group's layout. This flag pairs with Riasso_A_10Min1.
        ''' </summary>
        Public Property Calc_A_10_r2() As Short
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Calc_A_10_r2Column), Me.dtIMP_035.Calc_A_10_r2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_035.Calc_A_10_r2Column), value, Me.dtIMP_035.Calc_A_10_r2Column.ColumnName)
            End Set
        End Property

        Public Property Riasso_A_10Min1() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_A_10Min1Column), Me.dtIMP_035.Riasso_A_10Min1Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtIMP_035.Riasso_A_10Min1Column), value, Me.dtIMP_035.Riasso_A_10Min1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Riasso_A_10Min1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Riasso_A_10Min1Column), Me.dtIMP_035.Riasso_A_10Min1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This r3 flag of the 10 group is stored independently, like every other _Calc flag in
        ''' this row.
        ''' </summary>
        Public Property Calc_A_10_r3() As Short
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Calc_A_10_r3Column), Me.dtIMP_035.Calc_A_10_r3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_035.Calc_A_10_r3Column), value, Me.dtIMP_035.Calc_A_10_r3Column.ColumnName)
            End Set
        End Property
    End Class

End Class
