Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

#Region " IMP_088 "
    Partial Public Class _IMP_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Every property follows one pattern: the getter and setter use the same column object and
        ''' pass that column's ColumnName with the value. When copying a property, change all four
        ''' references together, or the getter and setter will read and write different columns.
        ''' </summary>
        Public Property LasTR_Ord() As String
            Get
                ' MyBase.Item runs before the base helper and reads the current version of the
                ' field, so on a deleted row it throws DeletedRowInaccessibleException.
                Return GetFieldString(MyBase.Item(dtIMP_088.LasTR_OrdColumn), dtIMP_088.LasTR_OrdColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The value goes through SetField rather than straight into Item, so any
                ' conversion or empty-value handling belongs to the base class. This property does
                ' not check the string's length or content.
                SetField(MyBase.Item(dtIMP_088.LasTR_OrdColumn), Value, dtIMP_088.LasTR_OrdColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The R_ and C_ columns come in matching pairs, such as R_Terreni and C_Terreni or
        ''' R_Fabbricati and C_Fabbricati. Setting one side never updates the other.
        ''' </summary>
        Public Property R_Terreni() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.R_TerreniColumn), dtIMP_088.R_TerreniColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.R_TerreniColumn), Value, dtIMP_088.R_TerreniColumn.ColumnName)
            End Set
        End Property

        Public Property R_Fabbricati() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.R_FabbricatiColumn), dtIMP_088.R_FabbricatiColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.R_FabbricatiColumn), Value, dtIMP_088.R_FabbricatiColumn.ColumnName)
            End Set
        End Property

        Public Property C_Terreni() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.C_TerreniColumn), dtIMP_088.C_TerreniColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.C_TerreniColumn), Value, dtIMP_088.C_TerreniColumn.ColumnName)
            End Set
        End Property

        Public Property C_Fabbricati() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.C_FabbricatiColumn), dtIMP_088.C_FabbricatiColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.C_FabbricatiColumn), Value, dtIMP_088.C_FabbricatiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The Old columns are fields separate from C_Terreni and C_Fabbricati, and nothing here
        ''' copies the current value into them. A caller that needs the earlier value must store it
        ''' here before overwriting the current one.
        ''' </summary>
        Public Property C_OldTerreni() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.C_OldTerreniColumn), dtIMP_088.C_OldTerreniColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.C_OldTerreniColumn), Value, dtIMP_088.C_OldTerreniColumn.ColumnName)
            End Set
        End Property

        Public Property C_OldFabbricati() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.C_OldFabbricatiColumn), dtIMP_088.C_OldFabbricatiColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.C_OldFabbricatiColumn), Value, dtIMP_088.C_OldFabbricatiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The three checklist columns are independent strings, and each setter writes only bridator own
        ''' column. The row does not stop Yes, No and UnNec from being set at the same time. If only
        ''' one may hold a value, callers must clear the other two.
        ''' </summary>
        Public Property ChkLst_GetImmoYes() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.ChkLst_GetImmoYesColumn), dtIMP_088.ChkLst_GetImmoYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.ChkLst_GetImmoYesColumn), Value, dtIMP_088.ChkLst_GetImmoYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_GetImmoNo() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.ChkLst_GetImmoNoColumn), dtIMP_088.ChkLst_GetImmoNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.ChkLst_GetImmoNoColumn), Value, dtIMP_088.ChkLst_GetImmoNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_GetImmoUnNec() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.ChkLst_GetImmoUnNecColumn), dtIMP_088.ChkLst_GetImmoUnNecColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.ChkLst_GetImmoUnNecColumn), Value, dtIMP_088.ChkLst_GetImmoUnNecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' NumTer and NumFab are Short, so a count must lie between -32768 and 32767. Converting a
        ''' wider integer outside that range, such as 40000, raises an OverflowException in the
        ''' caller before SetField is reached.
        ''' </summary>
        Public Property NumTer() As Short
            Get
                ' A Short cannot hold DBNull, so an empty field comes back as whatever value
                ' GetFieldShort maps it to. A result of zero alone does not show whether the field
                ' was empty.
                Return GetFieldShort(MyBase.Item(dtIMP_088.NumTerColumn), dtIMP_088.NumTerColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(MyBase.Item(dtIMP_088.NumTerColumn), Value, dtIMP_088.NumTerColumn.ColumnName)
            End Set
        End Property

        Public Property NumFab() As Short
            Get
                Return GetFieldShort(MyBase.Item(dtIMP_088.NumFabColumn), dtIMP_088.NumFabColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(MyBase.Item(dtIMP_088.NumFabColumn), Value, dtIMP_088.NumFabColumn.ColumnName)
            End Set
        End Property

        Public Property LasA() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.LasAColumn), dtIMP_088.LasAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.LasAColumn), Value, dtIMP_088.LasAColumn.ColumnName)
            End Set
        End Property

        Public Property LasB() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.LasBColumn), dtIMP_088.LasBColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.LasBColumn), Value, dtIMP_088.LasBColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The R_Qua and C_Qua families share the same eight suffixes: TR, RK, RU, CE, RH, RL, RT
        ''' and RJ. A new suffix needs a property on both sides to keep the pairs matched.
        ''' </summary>
        Public Property R_QuaTR() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.R_QuaTRColumn), dtIMP_088.R_QuaTRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.R_QuaTRColumn), Value, dtIMP_088.R_QuaTRColumn.ColumnName)
            End Set
        End Property

        Public Property R_QuaRK() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.R_QuaRKColumn), dtIMP_088.R_QuaRKColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.R_QuaRKColumn), Value, dtIMP_088.R_QuaRKColumn.ColumnName)
            End Set
        End Property

        Public Property R_QuaRU() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.R_QuaRUColumn), dtIMP_088.R_QuaRUColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.R_QuaRUColumn), Value, dtIMP_088.R_QuaRUColumn.ColumnName)
            End Set
        End Property

        Public Property R_QuaCE() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.R_QuaCEColumn), dtIMP_088.R_QuaCEColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.R_QuaCEColumn), Value, dtIMP_088.R_QuaCEColumn.ColumnName)
            End Set
        End Property

        Public Property R_QuaRH() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.R_QuaRHColumn), dtIMP_088.R_QuaRHColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.R_QuaRHColumn), Value, dtIMP_088.R_QuaRHColumn.ColumnName)
            End Set
        End Property

        Public Property R_QuaRL() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.R_QuaRLColumn), dtIMP_088.R_QuaRLColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.R_QuaRLColumn), Value, dtIMP_088.R_QuaRLColumn.ColumnName)
            End Set
        End Property

        Public Property R_QuaRT() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.R_QuaRTColumn), dtIMP_088.R_QuaRTColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.R_QuaRTColumn), Value, dtIMP_088.R_QuaRTColumn.ColumnName)
            End Set
        End Property

        Public Property R_QuaRJ() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.R_QuaRJColumn), dtIMP_088.R_QuaRJColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.R_QuaRJColumn), Value, dtIMP_088.R_QuaRJColumn.ColumnName)
            End Set
        End Property

        Public Property C_QuaTR() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.C_QuaTRColumn), dtIMP_088.C_QuaTRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.C_QuaTRColumn), Value, dtIMP_088.C_QuaTRColumn.ColumnName)
            End Set
        End Property

        Public Property C_QuaRK() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.C_QuaRKColumn), dtIMP_088.C_QuaRKColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.C_QuaRKColumn), Value, dtIMP_088.C_QuaRKColumn.ColumnName)
            End Set
        End Property

        Public Property C_QuaRU() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.C_QuaRUColumn), dtIMP_088.C_QuaRUColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.C_QuaRUColumn), Value, dtIMP_088.C_QuaRUColumn.ColumnName)
            End Set
        End Property

        Public Property C_QuaCE() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.C_QuaCEColumn), dtIMP_088.C_QuaCEColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.C_QuaCEColumn), Value, dtIMP_088.C_QuaCEColumn.ColumnName)
            End Set
        End Property

        Public Property C_QuaRH() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.C_QuaRHColumn), dtIMP_088.C_QuaRHColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.C_QuaRHColumn), Value, dtIMP_088.C_QuaRHColumn.ColumnName)
            End Set
        End Property

        Public Property C_QuaRL() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.C_QuaRLColumn), dtIMP_088.C_QuaRLColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.C_QuaRLColumn), Value, dtIMP_088.C_QuaRLColumn.ColumnName)
            End Set
        End Property

        Public Property C_QuaRT() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.C_QuaRTColumn), dtIMP_088.C_QuaRTColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.C_QuaRTColumn), Value, dtIMP_088.C_QuaRTColumn.ColumnName)
            End Set
        End Property

        Public Property C_QuaRJ() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.C_QuaRJColumn), dtIMP_088.C_QuaRJColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.C_QuaRJColumn), Value, dtIMP_088.C_QuaRJColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Order-number columns exist only for TR, RJ, RU, CE, RH and RL; RK and RT have none in
        ''' this row. Like the other fields, they are strings and compare as text unless converted,
        ''' so "10" sorts before "9".
        ''' </summary>
        Public Property LasRJ_Ord() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.LasRJ_OrdColumn), dtIMP_088.LasRJ_OrdColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.LasRJ_OrdColumn), Value, dtIMP_088.LasRJ_OrdColumn.ColumnName)
            End Set
        End Property

        Public Property LasRU_Ord() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.LasRU_OrdColumn), dtIMP_088.LasRU_OrdColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.LasRU_OrdColumn), Value, dtIMP_088.LasRU_OrdColumn.ColumnName)
            End Set
        End Property

        Public Property LasCE_Ord() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.LasCE_OrdColumn), dtIMP_088.LasCE_OrdColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.LasCE_OrdColumn), Value, dtIMP_088.LasCE_OrdColumn.ColumnName)
            End Set
        End Property

        Public Property LasRH_Ord() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.LasRH_OrdColumn), dtIMP_088.LasRH_OrdColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.LasRH_OrdColumn), Value, dtIMP_088.LasRH_OrdColumn.ColumnName)
            End Set
        End Property

        Public Property LasRL_Ord() As String
            Get
                Return GetFieldString(MyBase.Item(dtIMP_088.LasRL_OrdColumn), dtIMP_088.LasRL_OrdColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dtIMP_088.LasRL_OrdColumn), Value, dtIMP_088.LasRL_OrdColumn.ColumnName)
            End Set
        End Property

    End Class

#End Region

End Class
