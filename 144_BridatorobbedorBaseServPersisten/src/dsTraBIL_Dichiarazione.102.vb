Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _BIL_008Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This property is read-only. The caller's bolNegative flag goes to GetFieldInt64
        ''' unchanged, so the sign handling is decided by the caller on each read.
        ''' </summary>
        Public ReadOnly Property EccRivAntIRES_C(ByVal bolNegative As Boolean) As Int64
            Get
                ' The column object and the column name both come from EccRivAntIRES_CColumn. If
                ' this binding changes, change both so the base class gets a value and a name for
                ' the same field.
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccRivAntIRES_CColumn), Me.dtBIL_008.EccRivAntIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each field from here on is exposed twice under one name: a read/write property with no
        ''' arguments and a read-only overload that takes bolNegative. The setter takes an Int64, so
        ''' a null can never be written through it.
        ''' </summary>
        Public Property AntIRESPrec_P As Int64
            Get
                ' This getter always passes False, so AntIRESPrec_P returns the same as
                ' AntIRESPrec_P(False). If the argument-less getter is changed, change the
                ' overload too, or the two forms of one name will return different values.
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.AntIRESPrec_PColumn), Me.dtBIL_008.AntIRESPrec_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- AntIRESPrec_P
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.AntIRESPrec_PColumn), value, Me.dtBIL_008.AntIRESPrec_PColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The overload only reads. Writes for this field go through the argument-less property
        ''' above, and both forms must stay bound to the same column.
        ''' </summary>
        Public ReadOnly Property AntIRESPrec_P(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.AntIRESPrec_PColumn), Me.dtBIL_008.AntIRESPrec_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Every accessor has the same shape, and only the column reference tells one from another.
        ''' Because all fields are Int64, a column copied wrongly from a neighbour still compiles
        ''' and silently returns the neighbour's value.
        ''' </summary>
        Public Property AntIRESPrec_C As Int64
            Get
                ' The getter and the setter of this property must name the same column. Otherwise
                ' a value written here is read back from a different field.
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.AntIRESPrec_CColumn), Me.dtBIL_008.AntIRESPrec_CColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- AntIRESPrec_C
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.AntIRESPrec_CColumn), value, Me.dtBIL_008.AntIRESPrec_CColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same rule as for AntIRESPrec_P: the flag goes straight through, and False matches the
        ''' plain getter.
        ''' </summary>
        Public ReadOnly Property AntIRESPrec_C(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.AntIRESPrec_CColumn), Me.dtBIL_008.AntIRESPrec_CColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The _P and _C fields come in pairs with identical code. When adding or changing one,
        ''' check that the suffix in all four column references matches the property name.
        ''' </summary>
        Public Property DiffAntIRAP_P As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.DiffAntIRAP_PColumn), Me.dtBIL_008.DiffAntIRAP_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- DiffAntIRAP_P
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.DiffAntIRAP_PColumn), value, Me.dtBIL_008.DiffAntIRAP_PColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The read-only form of DiffAntIRAP_P. With bolNegative set to False it must return the
        ''' same as the argument-less property.
        ''' </summary>
        Public ReadOnly Property DiffAntIRAP_P(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.DiffAntIRAP_PColumn), Me.dtBIL_008.DiffAntIRAP_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This property is bound to DiffAntIRAP_CColumn in bridator getter, bridator setter and bridator
        ''' overload. All three must be changed together.
        ''' </summary>
        Public Property DiffAntIRAP_C As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.DiffAntIRAP_CColumn), Me.dtBIL_008.DiffAntIRAP_CColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- DiffAntIRAP_C
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.DiffAntIRAP_CColumn), value, Me.dtBIL_008.DiffAntIRAP_CColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DiffAntIRAP_C(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.DiffAntIRAP_CColumn), Me.dtBIL_008.DiffAntIRAP_CColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The IRAP fields follow the same layout as the IRES fields above. The only difference
        ''' between them is the column each accessor reads and writes.
        ''' </summary>
        Public Property AccDiffIRAP_P As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.AccDiffIRAP_PColumn), Me.dtBIL_008.AccDiffIRAP_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- AccDiffIRAP_P
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.AccDiffIRAP_PColumn), value, Me.dtBIL_008.AccDiffIRAP_PColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload reads AccDiffIRAP_PColumn. It adds no logic of bridator own beyond forwarding
        ''' the flag.
        ''' </summary>
        Public ReadOnly Property AccDiffIRAP_P(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.AccDiffIRAP_PColumn), Me.dtBIL_008.AccDiffIRAP_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AccDiffIRAP_C As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.AccDiffIRAP_CColumn), Me.dtBIL_008.AccDiffIRAP_CColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- AccDiffIRAP_C
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.AccDiffIRAP_CColumn), value, Me.dtBIL_008.AccDiffIRAP_CColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AccDiffIRAP_C(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.AccDiffIRAP_CColumn), Me.dtBIL_008.AccDiffIRAP_CColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Both forms of RivDiffIRAP_P go through the base GetFieldInt64. Any sign handling
        ''' therefore stays in one place rather than in each property.
        ''' </summary>
        Public Property RivDiffIRAP_P As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.RivDiffIRAP_PColumn), Me.dtBIL_008.RivDiffIRAP_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- RivDiffIRAP_P
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.RivDiffIRAP_PColumn), value, Me.dtBIL_008.RivDiffIRAP_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RivDiffIRAP_P(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.RivDiffIRAP_PColumn), Me.dtBIL_008.RivDiffIRAP_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RivDiffIRAP_C As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.RivDiffIRAP_CColumn), Me.dtBIL_008.RivDiffIRAP_CColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- RivDiffIRAP_C
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.RivDiffIRAP_CColumn), value, Me.dtBIL_008.RivDiffIRAP_CColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RivDiffIRAP_C(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.RivDiffIRAP_CColumn), Me.dtBIL_008.RivDiffIRAP_CColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' If the column is renamed, change both MyBase.Item and ColumnName in the getter and the
        ''' setter. Changing only one of them leaves the value and bridator reported name out of step.
        ''' </summary>
        Public Property EccDiffIRAP_P As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccDiffIRAP_PColumn), Me.dtBIL_008.EccDiffIRAP_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- EccDiffIRAP_P
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.EccDiffIRAP_PColumn), value, Me.dtBIL_008.EccDiffIRAP_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EccDiffIRAP_P(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccDiffIRAP_PColumn), Me.dtBIL_008.EccDiffIRAP_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EccDiffIRAP_C As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccDiffIRAP_CColumn), Me.dtBIL_008.EccDiffIRAP_CColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- EccDiffIRAP_C
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.EccDiffIRAP_CColumn), value, Me.dtBIL_008.EccDiffIRAP_CColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EccDiffIRAP_C(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccDiffIRAP_CColumn), Me.dtBIL_008.EccDiffIRAP_CColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This name combines the Ecc and Riv prefixes. It is bound to EccRivDiffIRAP_PColumn, not
        ''' to EccDiffIRAP_PColumn or RivDiffIRAP_PColumn, which sit next to it.
        ''' </summary>
        Public Property EccRivDiffIRAP_P As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccRivDiffIRAP_PColumn), Me.dtBIL_008.EccRivDiffIRAP_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- EccRivDiffIRAP_P
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.EccRivDiffIRAP_PColumn), value, Me.dtBIL_008.EccRivDiffIRAP_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EccRivDiffIRAP_P(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccRivDiffIRAP_PColumn), Me.dtBIL_008.EccRivDiffIRAP_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EccRivDiffIRAP_C As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccRivDiffIRAP_CColumn), Me.dtBIL_008.EccRivDiffIRAP_CColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- EccRivDiffIRAP_C
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.EccRivDiffIRAP_CColumn), value, Me.dtBIL_008.EccRivDiffIRAP_CColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EccRivDiffIRAP_C(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccRivDiffIRAP_CColumn), Me.dtBIL_008.EccRivDiffIRAP_CColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' DiffIRAPPrec_P and DiffIRAPPrec_C have Prec in the middle of the name. Their column
        ''' references must keep the same spelling, or the wrong column is used.
        ''' </summary>
        Public Property DiffIRAPPrec_P As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.DiffIRAPPrec_PColumn), Me.dtBIL_008.DiffIRAPPrec_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- DiffIRAPPrec_P
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.DiffIRAPPrec_PColumn), value, Me.dtBIL_008.DiffIRAPPrec_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DiffIRAPPrec_P(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.DiffIRAPPrec_PColumn), Me.dtBIL_008.DiffIRAPPrec_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DiffIRAPPrec_C As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.DiffIRAPPrec_CColumn), Me.dtBIL_008.DiffIRAPPrec_CColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- DiffIRAPPrec_C
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.DiffIRAPPrec_CColumn), value, Me.dtBIL_008.DiffIRAPPrec_CColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DiffIRAPPrec_C(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.DiffIRAPPrec_CColumn), Me.dtBIL_008.DiffIRAPPrec_CColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From here on are the IRAP advance fields. Each pair follows the same pattern: the
        ''' argument-less getter passes False, and the overload passes the caller's flag.
        ''' </summary>
        Public Property AccAntIRAP_P As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.AccAntIRAP_PColumn), Me.dtBIL_008.AccAntIRAP_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- AccAntIRAP_P
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.AccAntIRAP_PColumn), value, Me.dtBIL_008.AccAntIRAP_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AccAntIRAP_P(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.AccAntIRAP_PColumn), Me.dtBIL_008.AccAntIRAP_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AccAntIRAP_C As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.AccAntIRAP_CColumn), Me.dtBIL_008.AccAntIRAP_CColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- AccAntIRAP_C
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.AccAntIRAP_CColumn), value, Me.dtBIL_008.AccAntIRAP_CColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AccAntIRAP_C(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.AccAntIRAP_CColumn), Me.dtBIL_008.AccAntIRAP_CColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' RivAntIRAP_P is bound to RivAntIRAP_PColumn in all three accessors. A value set here is
        ''' read back only through this name.
        ''' </summary>
        Public Property RivAntIRAP_P As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.RivAntIRAP_PColumn), Me.dtBIL_008.RivAntIRAP_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- RivAntIRAP_P
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.RivAntIRAP_PColumn), value, Me.dtBIL_008.RivAntIRAP_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RivAntIRAP_P(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.RivAntIRAP_PColumn), Me.dtBIL_008.RivAntIRAP_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RivAntIRAP_C As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.RivAntIRAP_CColumn), Me.dtBIL_008.RivAntIRAP_CColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- RivAntIRAP_C
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.RivAntIRAP_CColumn), value, Me.dtBIL_008.RivAntIRAP_CColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RivAntIRAP_C(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.RivAntIRAP_CColumn), Me.dtBIL_008.RivAntIRAP_CColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The setter hands the Int64 and the column name to SetField. Any check or conversion on
        ''' the written value happens there, not in this property.
        ''' </summary>
        Public Property EccAntIRAP_P As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccAntIRAP_PColumn), Me.dtBIL_008.EccAntIRAP_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- EccAntIRAP_P
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.EccAntIRAP_PColumn), value, Me.dtBIL_008.EccAntIRAP_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EccAntIRAP_P(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccAntIRAP_PColumn), Me.dtBIL_008.EccAntIRAP_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EccAntIRAP_C As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccAntIRAP_CColumn), Me.dtBIL_008.EccAntIRAP_CColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- EccAntIRAP_C
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.EccAntIRAP_CColumn), value, Me.dtBIL_008.EccAntIRAP_CColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EccAntIRAP_C(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccAntIRAP_CColumn), Me.dtBIL_008.EccAntIRAP_CColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Only the argument-less form is declared for this field. Every read through it passes
        ''' False as the sign flag.
        ''' </summary>
        Public Property EccRivAntIRAP_P As Int64
            Get
                Return MyBase.GetFieldInt64(MyBase.Item(Me.dtBIL_008.EccRivAntIRAP_PColumn), Me.dtBIL_008.EccRivAntIRAP_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                '--------------------------------------------------
                '--- EccRivAntIRAP_P
                '--------------------------------------------------
                MyBase.SetField(MyBase.Item(Me.dtBIL_008.EccRivAntIRAP_PColumn), value, Me.dtBIL_008.EccRivAntIRAP_PColumn.ColumnName)
            End Set
        End Property


    End Class

End Class
