Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Public Partial Class _BIL_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Every property has the same shape. The getter passes the cell's value and the column's
        ''' name to a typed base helper. The setter passes the current value, the new value and the
        ''' name to SetField. The property itself does no conversion or null check, so keep new
        ''' accessors in this shape rather than reading Me(column) directly.
        ''' </summary>
        Public Property ErroC_B14() As Short
            Get
                ' Option Strict Off lets an implicit narrowing between the helper's result and
                ' Short compile. A mismatch surfaces only at run time, as InvalidCastException or
                ' OverflowException.
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_B14Column), Me.dtBIL_088.ErroC_B14Column.ColumnName)
            End Get
            Set
                ' The setter reads the cell's current value through Me(column) before calling
                ' SetField. On a deleted row that read throws DeletedRowInaccessibleException, so
                ' SetField never runs. The same read in every getter fails the same way.
                MyBase.SetField(Me(Me.dtBIL_088.ErroC_B14Column), value, Me.dtBIL_088.ErroC_B14Column.ColumnName)
            End Set
        End Property
        
        Public Property ErroC_B15() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_B15Column), Me.dtBIL_088.ErroC_B15Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.ErroC_B15Column), value, Me.dtBIL_088.ErroC_B15Column.ColumnName)
            End Set
        End Property
        
        Public Property ErroC_B16() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_B16Column), Me.dtBIL_088.ErroC_B16Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.ErroC_B16Column), value, Me.dtBIL_088.ErroC_B16Column.ColumnName)
            End Set
        End Property
        
        Public Property ErroC_B17() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_B17Column), Me.dtBIL_088.ErroC_B17Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.ErroC_B17Column), value, Me.dtBIL_088.ErroC_B17Column.ColumnName)
            End Set
        End Property
        
        Public Property ErroC_B18() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_B18Column), Me.dtBIL_088.ErroC_B18Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.ErroC_B18Column), value, Me.dtBIL_088.ErroC_B18Column.ColumnName)
            End Set
        End Property
        
        Public Property ErroC_B19() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_B19Column), Me.dtBIL_088.ErroC_B19Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.ErroC_B19Column), value, Me.dtBIL_088.ErroC_B19Column.ColumnName)
            End Set
        End Property
        
        Public Property ErroC_B20() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_B20Column), Me.dtBIL_088.ErroC_B20Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.ErroC_B20Column), value, Me.dtBIL_088.ErroC_B20Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' NonGeneraProCEE uses the same Short helper as the Erro columns, so it follows the same
        ''' conversion path on read and write.
        ''' </summary>
        Public Property NonGeneraProCEE() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.NonGeneraProCEEColumn), Me.dtBIL_088.NonGeneraProCEEColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.NonGeneraProCEEColumn), value, Me.dtBIL_088.NonGeneraProCEEColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The Rich and Comp columns are read with GetFieldString and the Erro columns with
        ''' GetFieldShort. The helper must match the declared property type, because Option Strict
        ''' Off lets a mismatched pairing compile.
        ''' </summary>
        Public Property RichC_N72() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.RichC_N72Column), Me.dtBIL_088.RichC_N72Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.RichC_N72Column), value, Me.dtBIL_088.RichC_N72Column.ColumnName)
            End Set
        End Property
        
        Public Property CompC_N72() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N72Column), Me.dtBIL_088.CompC_N72Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.CompC_N72Column), value, Me.dtBIL_088.CompC_N72Column.ColumnName)
            End Set
        End Property
        
        Public Property ErroC_N72() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_N72Column), Me.dtBIL_088.ErroC_N72Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.ErroC_N72Column), value, Me.dtBIL_088.ErroC_N72Column.ColumnName)
            End Set
        End Property
        
        Public Property RichC_N19() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.RichC_N19Column), Me.dtBIL_088.RichC_N19Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.RichC_N19Column), value, Me.dtBIL_088.RichC_N19Column.ColumnName)
            End Set
        End Property
        
        Public Property CompC_N19() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N19Column), Me.dtBIL_088.CompC_N19Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.CompC_N19Column), value, Me.dtBIL_088.CompC_N19Column.ColumnName)
            End Set
        End Property
        
        Public Property ErroC_N19() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_N19Column), Me.dtBIL_088.ErroC_N19Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.ErroC_N19Column), value, Me.dtBIL_088.ErroC_N19Column.ColumnName)
            End Set
        End Property
        
        Public Property TrasTracontSitCont() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.TrasTracontSitContColumn), Me.dtBIL_088.TrasTracontSitContColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.TrasTracontSitContColumn), value, Me.dtBIL_088.TrasTracontSitContColumn.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N29() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Rich_N29Column), Me.dtBIL_088.Rich_N29Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Rich_N29Column), value, Me.dtBIL_088.Rich_N29Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_N29() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N29Column), Me.dtBIL_088.Comp_N29Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N29Column), value, Me.dtBIL_088.Comp_N29Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Of the groups in this row, only N29 has a Bil column alongside Rich, Comp and Erro. Code
        ''' that walks the groups by suffix should not expect Bil elsewhere.
        ''' </summary>
        Public Property Bil_N29() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N29Column), Me.dtBIL_088.Bil_N29Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Bil_N29Column), value, Me.dtBIL_088.Bil_N29Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N29() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.Erro_N29Column), Me.dtBIL_088.Erro_N29Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Erro_N29Column), value, Me.dtBIL_088.Erro_N29Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N48() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Rich_N48Column), Me.dtBIL_088.Rich_N48Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Rich_N48Column), value, Me.dtBIL_088.Rich_N48Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_N48() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N48Column), Me.dtBIL_088.Comp_N48Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N48Column), value, Me.dtBIL_088.Comp_N48Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N48() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.Erro_N48Column), Me.dtBIL_088.Erro_N48Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Erro_N48Column), value, Me.dtBIL_088.Erro_N48Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N49() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Rich_N49Column), Me.dtBIL_088.Rich_N49Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Rich_N49Column), value, Me.dtBIL_088.Rich_N49Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_N49() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N49Column), Me.dtBIL_088.Comp_N49Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N49Column), value, Me.dtBIL_088.Comp_N49Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N49() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.Erro_N49Column), Me.dtBIL_088.Erro_N49Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Erro_N49Column), value, Me.dtBIL_088.Erro_N49Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N71() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Rich_N71Column), Me.dtBIL_088.Rich_N71Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Rich_N71Column), value, Me.dtBIL_088.Rich_N71Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_N71() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N71Column), Me.dtBIL_088.Comp_N71Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N71Column), value, Me.dtBIL_088.Comp_N71Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N71() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.Erro_N71Column), Me.dtBIL_088.Erro_N71Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Erro_N71Column), value, Me.dtBIL_088.Erro_N71Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N99() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Rich_N99Column), Me.dtBIL_088.Rich_N99Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Rich_N99Column), value, Me.dtBIL_088.Rich_N99Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_N99() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N99Column), Me.dtBIL_088.Comp_N99Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N99Column), value, Me.dtBIL_088.Comp_N99Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N99() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.Erro_N99Column), Me.dtBIL_088.Erro_N99Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Erro_N99Column), value, Me.dtBIL_088.Erro_N99Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_NA1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Rich_NA1Column), Me.dtBIL_088.Rich_NA1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Rich_NA1Column), value, Me.dtBIL_088.Rich_NA1Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_NA1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_NA1Column), Me.dtBIL_088.Comp_NA1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Comp_NA1Column), value, Me.dtBIL_088.Comp_NA1Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_NA1() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.Erro_NA1Column), Me.dtBIL_088.Erro_NA1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Erro_NA1Column), value, Me.dtBIL_088.Erro_NA1Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_NA2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Rich_NA2Column), Me.dtBIL_088.Rich_NA2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Rich_NA2Column), value, Me.dtBIL_088.Rich_NA2Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_NA2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_NA2Column), Me.dtBIL_088.Comp_NA2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_088.Comp_NA2Column), value, Me.dtBIL_088.Comp_NA2Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
