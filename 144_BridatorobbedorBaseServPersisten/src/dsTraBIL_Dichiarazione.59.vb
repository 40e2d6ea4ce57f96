Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    Partial Public Class _BIL_006Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Each amount appears twice under one name: a read-write property with no arguments and a
        ''' read-only overload that takes bolNegative. Visual Basic tells them apart by their
        ''' argument lists, so row.AVI11 and row.AVI11(True) bind to different members.
        ''' </summary>
        Public ReadOnly Property AVI10Incre(ByVal bolNegative As Boolean) As Long
            Get
                ' The flag is passed on unchanged, so what it does to the result is decided inside
                ' GetFieldlong.
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI10IncreColumn),Me.dtBIL_006.AVI10IncreColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The parameterless getter always passes False as bolNegative. Code that needs the other
        ''' behaviour has to call the overload explicitly.
        ''' </summary>
        Public Property AVI10Decre As Long
            Get
                ' The cell is chosen by indexing the row with the DataColumn object. The column
                ' name is only passed along as a separate argument, so it does not select which
                ' cell is read.
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI10DecreColumn),Me.dtBIL_006.AVI10DecreColumn.ColumnName,False)
            End Get
            Set
                ' Writes have no bolNegative counterpart. The value goes to SetField as given,
                ' together with the cell and the column name.
                Me.SetField(Me(Me.dtBIL_006.AVI10DecreColumn),value,Me.dtBIL_006.AVI10DecreColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' When adding or renaming an amount, the getter, the setter and the overload of one name
        ''' must all reference the same column. If they don't, a value can be written to one column
        ''' and read back from another.
        ''' </summary>
        Public ReadOnly Property AVI10Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI10DecreColumn),Me.dtBIL_006.AVI10DecreColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI10Ricla As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI10RiclaColumn),Me.dtBIL_006.AVI10RiclaColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI10RiclaColumn),value,Me.dtBIL_006.AVI10RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI10Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI10RiclaColumn),Me.dtBIL_006.AVI10RiclaColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The AVI11 group has a base amount plus Q_, Attr, AltreDest, Incre, Decre and Ricla
        ''' variants. Each is a read-write property paired with a bolNegative overload.
        ''' </summary>
        Public Property AVI11 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI11Column),Me.dtBIL_006.AVI11Column.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI11Column),value,Me.dtBIL_006.AVI11Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI11(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI11Column),Me.dtBIL_006.AVI11Column.ColumnName,bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Q_AVI11 is stored in bridator own column, Q_AVI11Column, which is a different column from
        ''' AVI11Column. Setting one of the two does not set the other here.
        ''' </summary>
        Public Property Q_AVI11 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AVI11Column),Me.dtBIL_006.Q_AVI11Column.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.Q_AVI11Column),value,Me.dtBIL_006.Q_AVI11Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_AVI11(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AVI11Column),Me.dtBIL_006.Q_AVI11Column.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI11Attr As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI11AttrColumn),Me.dtBIL_006.AVI11AttrColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI11AttrColumn),value,Me.dtBIL_006.AVI11AttrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI11Attr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI11AttrColumn),Me.dtBIL_006.AVI11AttrColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI11AltreDest As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI11AltreDestColumn),Me.dtBIL_006.AVI11AltreDestColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI11AltreDestColumn),value,Me.dtBIL_006.AVI11AltreDestColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI11AltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI11AltreDestColumn),Me.dtBIL_006.AVI11AltreDestColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI11Incre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI11IncreColumn),Me.dtBIL_006.AVI11IncreColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI11IncreColumn),value,Me.dtBIL_006.AVI11IncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI11Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI11IncreColumn),Me.dtBIL_006.AVI11IncreColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI11Decre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI11DecreColumn),Me.dtBIL_006.AVI11DecreColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI11DecreColumn),value,Me.dtBIL_006.AVI11DecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI11Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI11DecreColumn),Me.dtBIL_006.AVI11DecreColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI11Ricla As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI11RiclaColumn),Me.dtBIL_006.AVI11RiclaColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI11RiclaColumn),value,Me.dtBIL_006.AVI11RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI11Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI11RiclaColumn),Me.dtBIL_006.AVI11RiclaColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The AVI12 group repeats the AVI11 layout member for member. New members should keep the
        ''' same order so the groups can be compared side by side.
        ''' </summary>
        Public Property AVI12 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI12Column),Me.dtBIL_006.AVI12Column.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI12Column),value,Me.dtBIL_006.AVI12Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI12(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI12Column),Me.dtBIL_006.AVI12Column.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property Q_AVI12 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AVI12Column),Me.dtBIL_006.Q_AVI12Column.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.Q_AVI12Column),value,Me.dtBIL_006.Q_AVI12Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_AVI12(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AVI12Column),Me.dtBIL_006.Q_AVI12Column.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI12Attr As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI12AttrColumn),Me.dtBIL_006.AVI12AttrColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI12AttrColumn),value,Me.dtBIL_006.AVI12AttrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI12Attr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI12AttrColumn),Me.dtBIL_006.AVI12AttrColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI12AltreDest As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI12AltreDestColumn),Me.dtBIL_006.AVI12AltreDestColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI12AltreDestColumn),value,Me.dtBIL_006.AVI12AltreDestColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI12AltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI12AltreDestColumn),Me.dtBIL_006.AVI12AltreDestColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI12Incre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI12IncreColumn),Me.dtBIL_006.AVI12IncreColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI12IncreColumn),value,Me.dtBIL_006.AVI12IncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI12Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI12IncreColumn),Me.dtBIL_006.AVI12IncreColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI12Decre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI12DecreColumn),Me.dtBIL_006.AVI12DecreColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI12DecreColumn),value,Me.dtBIL_006.AVI12DecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI12Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI12DecreColumn),Me.dtBIL_006.AVI12DecreColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI12Ricla As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI12RiclaColumn),Me.dtBIL_006.AVI12RiclaColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI12RiclaColumn),value,Me.dtBIL_006.AVI12RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI12Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI12RiclaColumn),Me.dtBIL_006.AVI12RiclaColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The AVI13 group follows the same layout, with each name bound to bridator own AVI13 column.
        ''' </summary>
        Public Property AVI13 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI13Column),Me.dtBIL_006.AVI13Column.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI13Column),value,Me.dtBIL_006.AVI13Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI13(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI13Column),Me.dtBIL_006.AVI13Column.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property Q_AVI13 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AVI13Column),Me.dtBIL_006.Q_AVI13Column.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.Q_AVI13Column),value,Me.dtBIL_006.Q_AVI13Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_AVI13(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Q_AVI13Column),Me.dtBIL_006.Q_AVI13Column.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI13Attr As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI13AttrColumn),Me.dtBIL_006.AVI13AttrColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI13AttrColumn),value,Me.dtBIL_006.AVI13AttrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI13Attr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI13AttrColumn),Me.dtBIL_006.AVI13AttrColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI13AltreDest As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI13AltreDestColumn),Me.dtBIL_006.AVI13AltreDestColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI13AltreDestColumn),value,Me.dtBIL_006.AVI13AltreDestColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI13AltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI13AltreDestColumn),Me.dtBIL_006.AVI13AltreDestColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI13Incre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI13IncreColumn),Me.dtBIL_006.AVI13IncreColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI13IncreColumn),value,Me.dtBIL_006.AVI13IncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AVI13Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI13IncreColumn),Me.dtBIL_006.AVI13IncreColumn.ColumnName,bolNegative)
            End Get
        End Property
        
        Public Property AVI13Decre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AVI13DecreColumn),Me.dtBIL_006.AVI13DecreColumn.ColumnName,False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AVI13DecreColumn),value,Me.dtBIL_006.AVI13DecreColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
