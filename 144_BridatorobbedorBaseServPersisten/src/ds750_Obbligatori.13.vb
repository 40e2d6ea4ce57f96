Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

        '''<summary>Variabile di comodo per il controllo della proprietà RJ_ACE (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RJ_ACE() As Long
            Get
                ' The parameterless getter always passes False as the flag. It returns exactly
                ' what RJ_ACE(False) returns, so only callers that need True must use the
                ' overload.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RJ_ACEColumn), Me.dt750_027.RJ_ACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The column name comes from the column object rather than a string literal, so
                ' renaming the column in the table keeps this call in step. Writes always go
                ' through SetField, never straight into Item, so the base's write handling applies
                ' to every column in this row.
                MyBase.SetField(MyBase.Item(Me.dt750_027.RJ_ACEColumn), Value, Me.dt750_027.RJ_ACEColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload has a parameter and no setter, so it can only be read. Assignments to
        ''' RJ_ACE always go through the parameterless property above.
        ''' </summary>
        Public ReadOnly Property RJ_ACE(ByVal bolNegative As Boolean) As Long
            Get
                ' This must name the same column as the parameterless getter and setter. If the
                ' two getters pointed at different columns, one property name would return two
                ' unrelated values depending on the overload chosen.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RJ_ACEColumn), Me.dt750_027.RJ_ACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RF_ACE (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RF_ACE() As Long
            Get
                ' This follows the same pattern as RJ_ACE: a read-write property that reads with
                ' the flag set to False, plus a read-only overload that forwards the caller's
                ' flag.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_ACEColumn), Me.dt750_027.RF_ACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RF_ACEColumn), Value, Me.dt750_027.RF_ACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RF_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_ACEColumn), Me.dt750_027.RF_ACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RG_ACE (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RG_ACE() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_ACEColumn), Me.dt750_027.RG_ACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RG_ACEColumn), Value, Me.dt750_027.RG_ACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RG_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_ACEColumn), Me.dt750_027.RG_ACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RH_ACE (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RH_ACE() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH_ACEColumn), Me.dt750_027.RH_ACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RH_ACEColumn), Value, Me.dt750_027.RH_ACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RH_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH_ACEColumn), Me.dt750_027.RH_ACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RD_ACE (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RD_ACE() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RD_ACEColumn), Me.dt750_027.RD_ACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RD_ACEColumn), Value, Me.dt750_027.RD_ACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RD_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RD_ACEColumn), Me.dt750_027.RD_ACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà TotUtil (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property TotUtil() As Long
            Get
                ' This follows the same pattern as RJ_ACE. The row holds only the stored value and
                ' computes nothing from the other columns, so keeping it consistent with them is
                ' left to whoever sets it.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotUtilColumn), Me.dt750_027.TotUtilColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotUtilColumn), Value, Me.dt750_027.TotUtilColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotUtil(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotUtilColumn), Me.dt750_027.TotUtilColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà Residuo_ACE (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property Residuo_ACE() As Long
            Get
                ' This is stored like every other Long column here. Nothing in this row derives it
                ' from the others, so it changes only when assigned.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Residuo_ACEColumn), Me.dt750_027.Residuo_ACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Residuo_ACEColumn), Value, Me.dt750_027.Residuo_ACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Residuo_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Residuo_ACEColumn), Me.dt750_027.Residuo_ACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà NumModStartup (Tipo campo Short).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property NumModStartup() As Short
            Get
                ' Short columns are read with GetFieldShort, which takes no flag. Unlike the Long
                ' columns, they have no Boolean overload. If this column becomes Long, switch to
                ' GetFieldlong and add the overload to keep callers uniform.
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.NumModStartupColumn), Me.dt750_027.NumModStartupColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The setter takes a Short, so a Long or Integer argument is narrowed at the call
                ' site. With Visual Basic's default overflow checking, anything outside
                ' -32768..32767 throws there, before SetField runs.
                MyBase.SetField(MyBase.Item(Me.dt750_027.NumModStartupColumn), Value, Me.dt750_027.NumModStartupColumn.ColumnName)
            End Set
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà S124DetrTotStartUp (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property S124DetrTotStartUp() As Long
            Get
                ' This follows the same Long pattern, with a flagged read-only overload next to a
                ' parameterless read-write property.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124DetrTotStartUpColumn), Me.dt750_027.S124DetrTotStartUpColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.S124DetrTotStartUpColumn), Value, Me.dt750_027.S124DetrTotStartUpColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S124DetrTotStartUp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124DetrTotStartUpColumn), Me.dt750_027.S124DetrTotStartUpColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà S124DetrTotPM (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property S124DetrTotPM() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124DetrTotPMColumn), Me.dt750_027.S124DetrTotPMColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.S124DetrTotPMColumn), Value, Me.dt750_027.S124DetrTotPMColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S124DetrTotPM(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124DetrTotPMColumn), Me.dt750_027.S124DetrTotPMColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà S124TotInv (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property S124TotInv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124TotInvColumn), Me.dt750_027.S124TotInvColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.S124TotInvColumn), Value, Me.dt750_027.S124TotInvColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S124TotInv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124TotInvColumn), Me.dt750_027.S124TotInvColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà S124 (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property S124() As Long
            Get
                ' This follows the same Long pattern. The bare S124 property and the S124-prefixed
                ' properties each map to their own column, so none of them reads another's value.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124Column), Me.dt750_027.S124Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.S124Column), Value, Me.dt750_027.S124Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S124(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124Column), Me.dt750_027.S124Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RF_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RF_Z() As Long
            Get
                ' This follows the same Long pattern as the deduction columns above. The zone
                ' group continues through PerdRG_Z.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_ZColumn), Me.dt750_027.RF_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RF_ZColumn), Value, Me.dt750_027.RF_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_ZColumn), Me.dt750_027.RF_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RG_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RG_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_ZColumn), Me.dt750_027.RG_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RG_ZColumn), Value, Me.dt750_027.RG_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_ZColumn), Me.dt750_027.RG_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà DiCuiIll_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property DiCuiIll_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.DiCuiIll_ZColumn), Me.dt750_027.DiCuiIll_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.DiCuiIll_ZColumn), Value, Me.dt750_027.DiCuiIll_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiIll_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.DiCuiIll_ZColumn), Me.dt750_027.DiCuiIll_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RH11_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RH11_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH11_ZColumn), Me.dt750_027.RH11_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RH11_ZColumn), Value, Me.dt750_027.RH11_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RH11_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH11_ZColumn), Me.dt750_027.RH11_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà NumModZoneFranche (Tipo campo Short).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property NumModZoneFranche() As Short
            Get
                ' This is the second Short column. Like NumModStartup, it has no flagged overload,
                ' and values outside the Short range fail at the caller's conversion.
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.NumModZoneFrancheColumn), Me.dt750_027.NumModZoneFrancheColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_027.NumModZoneFrancheColumn), Value, Me.dt750_027.NumModZoneFrancheColumn.ColumnName)
            End Set
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà ReddEsRF_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property ReddEsRF_Z() As Long
            Get
                ' This follows the same Long pattern. Each ReddEs…_Z property is bound to bridator own
                ' column object, so adding one more means adding a matching column to the table
                ' first.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRF_ZColumn), Me.dt750_027.ReddEsRF_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.ReddEsRF_ZColumn), Value, Me.dt750_027.ReddEsRF_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddEsRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRF_ZColumn), Me.dt750_027.ReddEsRF_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà ReddEsRG_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property ReddEsRG_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRG_ZColumn), Me.dt750_027.ReddEsRG_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.ReddEsRG_ZColumn), Value, Me.dt750_027.ReddEsRG_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddEsRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRG_ZColumn), Me.dt750_027.ReddEsRG_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà ReddEsRH_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property ReddEsRH_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRH_ZColumn), Me.dt750_027.ReddEsRH_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.ReddEsRH_ZColumn), Value, Me.dt750_027.ReddEsRH_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddEsRH_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRH_ZColumn), Me.dt750_027.ReddEsRH_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà ReddEsRE_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property ReddEsRE_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRE_ZColumn), Me.dt750_027.ReddEsRE_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.ReddEsRE_ZColumn), Value, Me.dt750_027.ReddEsRE_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddEsRE_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRE_ZColumn), Me.dt750_027.ReddEsRE_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà PerdRF_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property PerdRF_Z() As Long
            Get
                ' This follows the same Long pattern. Getter, setter and overload must all
                ' reference PerdRF_ZColumn, or reads and writes would hit different fields.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdRF_ZColumn), Me.dt750_027.PerdRF_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.PerdRF_ZColumn), Value, Me.dt750_027.PerdRF_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PerdRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdRF_ZColumn), Me.dt750_027.PerdRF_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà PerdRG_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property PerdRG_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdRG_ZColumn), Me.dt750_027.PerdRG_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.PerdRG_ZColumn), Value, Me.dt750_027.PerdRG_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PerdRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdRG_ZColumn), Me.dt750_027.PerdRG_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
