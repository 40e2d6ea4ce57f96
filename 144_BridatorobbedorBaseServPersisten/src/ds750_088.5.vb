Imports System.Data.SqlTypes
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_088
    Inherits DataSetBase
    
    Partial Public Class _750_088Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Every property below follows one pattern: the cell is looked up through the column
        ''' object, and the column's own ColumnName is passed as the field label. Renaming a column
        ''' in the table therefore changes the label without edits here. A new property must keep
        ''' the column object and bridator name from the same column.
        ''' </summary>
        Public Property Comp_VO() As String
            Get
                ' The indexer fetches the current version of the cell before GetFieldString sees
                ' it. On a row already marked Deleted, that fetch throws instead of returning a
                ' value, so callers must check RowState first.
                Return Me.GetFieldString(Me(Me.dt750_088.Comp_VOColumn), Me.dt750_088.Comp_VOColumn.ColumnName)
            End Get
            Set
                ' The setter reads the existing cell through the indexer before the write, so it
                ' fails on a Deleted row just as the getter does. SetField receives both the old
                ' value and the new one, so any comparison or change tracking it does happens
                ' there, not here.
                Me.SetField(Me(Me.dt750_088.Comp_VOColumn), value, Me.dt750_088.Comp_VOColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CompComp and Old_CompComp are separate columns. Writing one never touches the other, so
        ''' any copy from current to historical must be done by the caller.
        ''' </summary>
        Public Property CompComp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompCompColumn), Me.dt750_088.CompCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompCompColumn), value, Me.dt750_088.CompCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompAcconti() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompAccontiColumn), Me.dt750_088.CompAccontiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompAccontiColumn), value, Me.dt750_088.CompAccontiColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CompSocNoOp has bridator own historical column, Old_CompSocNoOp. Setting this property leaves
        ''' that column as it was.
        ''' </summary>
        Public Property CompSocNoOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompSocNoOpColumn), Me.dt750_088.CompSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompSocNoOpColumn), value, Me.dt750_088.CompSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CompEC and Old_CompEC are likewise independent. No accessor here keeps the pair in step.
        ''' </summary>
        Public Property CompEC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompECColumn), Me.dt750_088.CompECColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompECColumn), value, Me.dt750_088.CompECColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The Old_ properties map to historical compartment columns. Each one reads and writes
        ''' only bridator own column, and nothing in this row derives it from a current value.
        ''' </summary>
        Public Property Old_CompAC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompACColumn), Me.dt750_088.Old_CompACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompACColumn), value, Me.dt750_088.Old_CompACColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompFC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompFCColumn), Me.dt750_088.Old_CompFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompFCColumn), value, Me.dt750_088.Old_CompFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompOP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompOPColumn), Me.dt750_088.Old_CompOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompOPColumn), value, Me.dt750_088.Old_CompOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompA() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompAColumn), Me.dt750_088.Old_CompAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompAColumn), value, Me.dt750_088.Old_CompAColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompB() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompBColumn), Me.dt750_088.Old_CompBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompBColumn), value, Me.dt750_088.Old_CompBColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompD() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompDColumn), Me.dt750_088.Old_CompDColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompDColumn), value, Me.dt750_088.Old_CompDColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompE() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompEColumn), Me.dt750_088.Old_CompEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompEColumn), value, Me.dt750_088.Old_CompEColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompF() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompFColumn), Me.dt750_088.Old_CompFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompFColumn), value, Me.dt750_088.Old_CompFColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompGColumn), Me.dt750_088.Old_CompGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompGColumn), value, Me.dt750_088.Old_CompGColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompH() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompHColumn), Me.dt750_088.Old_CompHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompHColumn), value, Me.dt750_088.Old_CompHColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This historical column sits among the lettered ones but has bridator own column object.
        ''' Reordering properties here does not affect column order in the table.
        ''' </summary>
        Public Property Old_CompIrap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompIrapColumn), Me.dt750_088.Old_CompIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompIrapColumn), value, Me.dt750_088.Old_CompIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompJ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompJColumn), Me.dt750_088.Old_CompJColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompJColumn), value, Me.dt750_088.Old_CompJColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompK() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompKColumn), Me.dt750_088.Old_CompKColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompKColumn), value, Me.dt750_088.Old_CompKColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompL() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompLColumn), Me.dt750_088.Old_CompLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompLColumn), value, Me.dt750_088.Old_CompLColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompM() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompMColumn), Me.dt750_088.Old_CompMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompMColumn), value, Me.dt750_088.Old_CompMColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompN() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompNColumn), Me.dt750_088.Old_CompNColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompNColumn), value, Me.dt750_088.Old_CompNColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompO() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompOColumn), Me.dt750_088.Old_CompOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompOColumn), value, Me.dt750_088.Old_CompOColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompPColumn), Me.dt750_088.Old_CompPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompPColumn), value, Me.dt750_088.Old_CompPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompQ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompQColumn), Me.dt750_088.Old_CompQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompQColumn), value, Me.dt750_088.Old_CompQColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompT() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompTColumn), Me.dt750_088.Old_CompTColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompTColumn), value, Me.dt750_088.Old_CompTColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompU() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompUColumn), Me.dt750_088.Old_CompUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompUColumn), value, Me.dt750_088.Old_CompUColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompV() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompVColumn), Me.dt750_088.Old_CompVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompVColumn), value, Me.dt750_088.Old_CompVColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Old_CompV_2 is a distinct column, not an alias of Old_CompV. Each has bridator own column
        ''' object, so writing one leaves the other unchanged.
        ''' </summary>
        Public Property Old_CompV_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompV_2Column), Me.dt750_088.Old_CompV_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompV_2Column), value, Me.dt750_088.Old_CompV_2Column.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompW() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompWColumn), Me.dt750_088.Old_CompWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompWColumn), value, Me.dt750_088.Old_CompWColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompX() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompXColumn), Me.dt750_088.Old_CompXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompXColumn), value, Me.dt750_088.Old_CompXColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Old_CompS is declared after the other lettered columns rather than in alphabetical
        ''' order. Property order in this class has no effect on column order or on lookup.
        ''' </summary>
        Public Property Old_CompS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompSColumn), Me.dt750_088.Old_CompSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompSColumn), value, Me.dt750_088.Old_CompSColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Each of these three historical columns matches a current property above under the same
        ''' name without the Old_ prefix. They still hold separate cells in the same row.
        ''' </summary>
        Public Property Old_CompComp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompCompColumn), Me.dt750_088.Old_CompCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompCompColumn), value, Me.dt750_088.Old_CompCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompEC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompECColumn), Me.dt750_088.Old_CompECColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompECColumn), value, Me.dt750_088.Old_CompECColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompSocNoOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompSocNoOpColumn), Me.dt750_088.Old_CompSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompSocNoOpColumn), value, Me.dt750_088.Old_CompSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The _F properties are further text columns and use the same accessor pattern. They have
        ''' no Old_ counterpart in this row.
        ''' </summary>
        Public Property CompA_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompA_FColumn), Me.dt750_088.CompA_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompA_FColumn), value, Me.dt750_088.CompA_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompB_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompB_FColumn), Me.dt750_088.CompB_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompB_FColumn), value, Me.dt750_088.CompB_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompD_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompD_FColumn), Me.dt750_088.CompD_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompD_FColumn), value, Me.dt750_088.CompD_FColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
