Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_027Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Each amount is exposed twice: as this read/write property and as a ReadOnly overload
        ''' that takes bolNegative. This getter is that overload with False, so Perd_RH_G_Ires and
        ''' Perd_RH_G_Ires(False) always return the same value. If the default changes, change both.
        ''' </summary>
        Public Property Perd_RH_G_Ires() As Long
            Get
                ' The first argument is the cell's current content, not the column. The column
                ' name passed after it is the only argument that tells GetFieldlong which field is
                ' meant, so both must name the same column.
                Return Me.GetFieldlong(Me(dt750_027.Perd_RH_G_IresColumn), dt750_027.Perd_RH_G_IresColumn.ColumnName, False)
            End Get
            Set
                ' Writes take no sign flag, so the value is stored as given. A value read through
                ' the overload with True must be reversed again before it is assigned here.
                ' Otherwise a stored 1500 that reads as -1500 would be saved as -1500.
                Me.SetField(Me(dt750_027.Perd_RH_G_IresColumn), value, dt750_027.Perd_RH_G_IresColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' VB picks this overload only when an argument is supplied. It has no setter, so an
        ''' assignment such as Perd_RH_G_Ires(True) = x is a compile error.
        ''' </summary>
        Public ReadOnly Property Perd_RH_G_Ires(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed through unchanged, so each caller decides per read whether
                ' the sign is reversed.
                Return Me.GetFieldlong(Me(dt750_027.Perd_RH_G_IresColumn), dt750_027.Perd_RH_G_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Adding or renaming a column means changing all four column references in the property
        ''' and both in bridator overload together. If they point at two different columns that both
        ''' exist, the code still compiles and reads or writes the wrong field.
        ''' </summary>
        Public Property Perd_RH_D_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RH_D_IresColumn), dt750_027.Perd_RH_D_IresColumn.ColumnName, False)
            End Get
            Set
                ' Option Strict Off lets a Double be assigned here without a compile error. VB
                ' converts it to Long by rounding half to even, so 2.5 is stored as 2 and 3.5 as
                ' 4.
                Me.SetField(Me(dt750_027.Perd_RH_D_IresColumn), value, dt750_027.Perd_RH_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RH_D_IresColumn), dt750_027.Perd_RH_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RH_Res_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RH_Res_IresColumn), dt750_027.Perd_RH_Res_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RH_Res_IresColumn), value, dt750_027.Perd_RH_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RH_Res_IresColumn), dt750_027.Perd_RH_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_Prov_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_Prov_IresColumn), dt750_027.Perd_RF_Prov_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RF_Prov_IresColumn), value, dt750_027.Perd_RF_Prov_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_Prov_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_Prov_IresColumn), dt750_027.Perd_RF_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_D_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_D_IresColumn), dt750_027.Perd_RF_D_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RF_D_IresColumn), value, dt750_027.Perd_RF_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_D_IresColumn), dt750_027.Perd_RF_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_H_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_H_IresColumn), dt750_027.Perd_RF_H_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RF_H_IresColumn), value, dt750_027.Perd_RF_H_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_H_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_H_IresColumn), dt750_027.Perd_RF_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_Res_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_Res_IresColumn), dt750_027.Perd_RF_Res_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RF_Res_IresColumn), value, dt750_027.Perd_RF_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_Res_IresColumn), dt750_027.Perd_RF_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_Prov_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_Prov_IresColumn), dt750_027.Perd_RG_Prov_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RG_Prov_IresColumn), value, dt750_027.Perd_RG_Prov_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_Prov_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_Prov_IresColumn), dt750_027.Perd_RG_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_D_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_D_IresColumn), dt750_027.Perd_RG_D_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RG_D_IresColumn), value, dt750_027.Perd_RG_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_D_IresColumn), dt750_027.Perd_RG_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_H_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_H_IresColumn), dt750_027.Perd_RG_H_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RG_H_IresColumn), value, dt750_027.Perd_RG_H_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_H_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_H_IresColumn), dt750_027.Perd_RG_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_Res_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_Res_IresColumn), dt750_027.Perd_RG_Res_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RG_Res_IresColumn), value, dt750_027.Perd_RG_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_Res_IresColumn), dt750_027.Perd_RG_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RS134c5 and RS134c6 groups have Prov, H and Res accessors and no D accessor. Code
        ''' that loops over the RF and RG groups cannot assume the same members exist here.
        ''' </summary>
        Public Property Perd_RS134c5_Prov_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c5_Prov_IColumn), dt750_027.Perd_RS134c5_Prov_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c5_Prov_IColumn), value, dt750_027.Perd_RS134c5_Prov_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Prov_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c5_Prov_IColumn), dt750_027.Perd_RS134c5_Prov_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_H_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c5_H_IColumn), dt750_027.Perd_RS134c5_H_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c5_H_IColumn), value, dt750_027.Perd_RS134c5_H_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_H_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c5_H_IColumn), dt750_027.Perd_RS134c5_H_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_Res_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c5_Res_IColumn), dt750_027.Perd_RS134c5_Res_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c5_Res_IColumn), value, dt750_027.Perd_RS134c5_Res_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Res_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c5_Res_IColumn), dt750_027.Perd_RS134c5_Res_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_Prov_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c6_Prov_IColumn), dt750_027.Perd_RS134c6_Prov_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c6_Prov_IColumn), value, dt750_027.Perd_RS134c6_Prov_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Prov_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c6_Prov_IColumn), dt750_027.Perd_RS134c6_Prov_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_H_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c6_H_IColumn), dt750_027.Perd_RS134c6_H_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c6_H_IColumn), value, dt750_027.Perd_RS134c6_H_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_H_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c6_H_IColumn), dt750_027.Perd_RS134c6_H_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_Res_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c6_Res_IColumn), dt750_027.Perd_RS134c6_Res_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c6_Res_IColumn), value, dt750_027.Perd_RS134c6_Res_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Res_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c6_Res_IColumn), dt750_027.Perd_RS134c6_Res_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_Prov_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_Prov_IColumn), dt750_027.Perd_RS134c7_Prov_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c7_Prov_IColumn), value, dt750_027.Perd_RS134c7_Prov_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Prov_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_Prov_IColumn), dt750_027.Perd_RS134c7_Prov_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RS134c7 group has F and G accessors instead of D and H, so it does not line up
        ''' name-for-name with the other groups.
        ''' </summary>
        Public Property Perd_RS134c7_F_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_F_IColumn), dt750_027.Perd_RS134c7_F_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c7_F_IColumn), value, dt750_027.Perd_RS134c7_F_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_F_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_F_IColumn), dt750_027.Perd_RS134c7_F_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_G_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_G_IColumn), dt750_027.Perd_RS134c7_G_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c7_G_IColumn), value, dt750_027.Perd_RS134c7_G_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_G_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_G_IColumn), dt750_027.Perd_RS134c7_G_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_Res_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_Res_IColumn), dt750_027.Perd_RS134c7_Res_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c7_Res_IColumn), value, dt750_027.Perd_RS134c7_Res_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Res_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_Res_IColumn), dt750_027.Perd_RS134c7_Res_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
