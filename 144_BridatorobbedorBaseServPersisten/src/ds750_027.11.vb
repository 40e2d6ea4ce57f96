Option Strict Off
Option Explicit On

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Each amount is exposed twice under one name: this read/write property and a read-only
        ''' overload that takes bolNegative. VB chooses between them by argument count, so a call
        ''' with no argument always reaches this form. New amounts should follow the same pair
        ''' pattern so callers can treat every column alike.
        ''' </summary>
        Public Property Perd_RH_G_Ires As Long
            Get
                ' The plain getter always passes False for the sign option. Reading Perd_RH_G_Ires
                ' is therefore the same as reading Perd_RH_G_Ires(False). If the default ever
                ' changes, it has to change in every plain getter, or the amounts will disagree on
                ' sign handling.
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RH_G_IresColumn), Me.dt750_027.Perd_RH_G_IresColumn.ColumnName, False)
            End Get
            Set
                ' Each call names bridator column twice: once to fetch the current cell through Me.Item
                ' and once for ColumnName. Both must refer to the same ...Column property.
                ' Otherwise the helper gets the value of one column labelled with the name of
                ' another. The name is read from the column at run time, so renaming the column in
                ' the table needs no edit here.
                Me.SetField(Me.Item(Me.dt750_027.Perd_RH_G_IresColumn), value, Me.dt750_027.Perd_RH_G_IresColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' There is no setter that takes a sign option, so writes always go through the
        ''' parameterless property. The flag is forwarded unchanged, and bridator effect on the returned
        ''' value is decided by GetFieldlong, not by this row.
        ''' </summary>
        Public ReadOnly Property Perd_RH_G_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RH_G_IresColumn), Me.dt750_027.Perd_RH_G_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RH group has G, D and Res columns but no Prov column, unlike the RF and RG groups
        ''' that follow. Code that walks the groups generically must not expect a Perd_RH_Prov_Ires
        ''' accessor.
        ''' </summary>
        Public Property Perd_RH_D_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RH_D_IresColumn), Me.dt750_027.Perd_RH_D_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RH_D_IresColumn), value, Me.dt750_027.Perd_RH_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RH_D_IresColumn), Me.dt750_027.Perd_RH_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Res is the last accessor pair of every group in this row. Keeping that order makes a
        ''' missing or extra column easy to spot when a group is extended.
        ''' </summary>
        Public Property Perd_RH_Res_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RH_Res_IresColumn), Me.dt750_027.Perd_RH_Res_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RH_Res_IresColumn), value, Me.dt750_027.Perd_RH_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RH_Res_IresColumn), Me.dt750_027.Perd_RH_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RF group has four amounts: Prov, D, H and Res.
        ''' </summary>
        Public Property Perd_RF_Prov_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_Prov_IresColumn), Me.dt750_027.Perd_RF_Prov_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RF_Prov_IresColumn), value, Me.dt750_027.Perd_RF_Prov_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_Prov_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_Prov_IresColumn), Me.dt750_027.Perd_RF_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_D_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_D_IresColumn), Me.dt750_027.Perd_RF_D_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RF_D_IresColumn), value, Me.dt750_027.Perd_RF_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_D_IresColumn), Me.dt750_027.Perd_RF_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_H_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_H_IresColumn), Me.dt750_027.Perd_RF_H_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RF_H_IresColumn), value, Me.dt750_027.Perd_RF_H_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_H_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_H_IresColumn), Me.dt750_027.Perd_RF_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_Res_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_Res_IresColumn), Me.dt750_027.Perd_RF_Res_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RF_Res_IresColumn), value, Me.dt750_027.Perd_RF_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RF_Res_IresColumn), Me.dt750_027.Perd_RF_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RG group uses the same four suffixes as RF: Prov, D, H and Res. Bridator accessors mirror
        ''' RF line for line apart from the column.
        ''' </summary>
        Public Property Perd_RG_Prov_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_Prov_IresColumn), Me.dt750_027.Perd_RG_Prov_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RG_Prov_IresColumn), value, Me.dt750_027.Perd_RG_Prov_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_Prov_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_Prov_IresColumn), Me.dt750_027.Perd_RG_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_D_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_D_IresColumn), Me.dt750_027.Perd_RG_D_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RG_D_IresColumn), value, Me.dt750_027.Perd_RG_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_D_IresColumn), Me.dt750_027.Perd_RG_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_H_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_H_IresColumn), Me.dt750_027.Perd_RG_H_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RG_H_IresColumn), value, Me.dt750_027.Perd_RG_H_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_H_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_H_IresColumn), Me.dt750_027.Perd_RG_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_Res_Ires As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_Res_IresColumn), Me.dt750_027.Perd_RG_Res_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RG_Res_IresColumn), value, Me.dt750_027.Perd_RG_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RG_Res_IresColumn), Me.dt750_027.Perd_RG_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RS134c5 group has only Prov, H and Res, with no D column. Bridator names end in _I rather
        ''' than _Ires. The property name and the ...Column name must keep that exact spelling,
        ''' because nothing else links them.
        ''' </summary>
        Public Property Perd_RS134c5_Prov_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c5_Prov_IColumn), Me.dt750_027.Perd_RS134c5_Prov_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c5_Prov_IColumn), value, Me.dt750_027.Perd_RS134c5_Prov_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Prov_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c5_Prov_IColumn), Me.dt750_027.Perd_RS134c5_Prov_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_H_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c5_H_IColumn), Me.dt750_027.Perd_RS134c5_H_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c5_H_IColumn), value, Me.dt750_027.Perd_RS134c5_H_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_H_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c5_H_IColumn), Me.dt750_027.Perd_RS134c5_H_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_Res_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c5_Res_IColumn), Me.dt750_027.Perd_RS134c5_Res_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c5_Res_IColumn), value, Me.dt750_027.Perd_RS134c5_Res_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Res_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c5_Res_IColumn), Me.dt750_027.Perd_RS134c5_Res_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RS134c6 group repeats the RS134c5 layout (Prov, H, Res) against bridator own columns.
        ''' Copying a pair from c5 means replacing the column in all three places: the getter, the
        ''' setter and the overload.
        ''' </summary>
        Public Property Perd_RS134c6_Prov_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c6_Prov_IColumn), Me.dt750_027.Perd_RS134c6_Prov_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c6_Prov_IColumn), value, Me.dt750_027.Perd_RS134c6_Prov_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Prov_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c6_Prov_IColumn), Me.dt750_027.Perd_RS134c6_Prov_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_H_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c6_H_IColumn), Me.dt750_027.Perd_RS134c6_H_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c6_H_IColumn), value, Me.dt750_027.Perd_RS134c6_H_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_H_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c6_H_IColumn), Me.dt750_027.Perd_RS134c6_H_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_Res_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c6_Res_IColumn), Me.dt750_027.Perd_RS134c6_Res_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c6_Res_IColumn), value, Me.dt750_027.Perd_RS134c6_Res_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Res_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c6_Res_IColumn), Me.dt750_027.Perd_RS134c6_Res_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RS134c7 group has F and G columns where the c5 and c6 groups have H. It holds four
        ''' amounts: Prov, F, G and Res.
        ''' </summary>
        Public Property Perd_RS134c7_Prov_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_Prov_IColumn), Me.dt750_027.Perd_RS134c7_Prov_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c7_Prov_IColumn), value, Me.dt750_027.Perd_RS134c7_Prov_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Prov_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_Prov_IColumn), Me.dt750_027.Perd_RS134c7_Prov_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_F_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_F_IColumn), Me.dt750_027.Perd_RS134c7_F_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c7_F_IColumn), value, Me.dt750_027.Perd_RS134c7_F_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_F_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_F_IColumn), Me.dt750_027.Perd_RS134c7_F_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_G_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_G_IColumn), Me.dt750_027.Perd_RS134c7_G_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c7_G_IColumn), value, Me.dt750_027.Perd_RS134c7_G_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_G_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_G_IColumn), Me.dt750_027.Perd_RS134c7_G_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This is the last amount in the row, and like the others it reads and writes a Long.
        ''' </summary>
        Public Property Perd_RS134c7_Res_I As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_Res_IColumn), Me.dt750_027.Perd_RS134c7_Res_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.Perd_RS134c7_Res_IColumn), value, Me.dt750_027.Perd_RS134c7_Res_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Res_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.Perd_RS134c7_Res_IColumn), Me.dt750_027.Perd_RS134c7_Res_IColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
