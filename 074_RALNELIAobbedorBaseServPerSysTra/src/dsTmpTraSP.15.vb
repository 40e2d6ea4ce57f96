Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X805IPRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Each amount property in this row follows the same pair of rules. A read returns 0 for an
        ''' empty or unconvertible cell. A write of 0 empties the cell. The value read is the row's
        ''' default version, so between BeginEdit and EndEdit it is the proposed value.
        ''' </summary>
        Public Property X805_VarRimFinIRAP() As Decimal
            Get
                ' A DBNull cell makes the conversion throw InvalidCastException, and that is how a
                ' missing amount reads as 0. A text value that does not parse as a number also
                ' ends up in the Catch. An OverflowException from a value beyond Decimal's range
                ' is not caught. Neither is the exception raised when the row has been deleted.
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarRimFinIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    ' The getter cannot tell an empty cell from a zero, because both report 0.
                    ' Example: set 0, the cell becomes DBNull, and a read gives 0. Set -125.50 and
                    ' a read gives -125.50.
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                ' Zero is written as DBNull, so this setter never stores a literal 0. Decimal
                ' equality ignores scale, so assigning 0.00 also clears the cell. The column must
                ' allow DBNull, or this assignment throws NoNullAllowedException.
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarRimFinIRAPColumn) = Global.System.Convert.DBNull
                Else
                    ' Non-zero values, negatives included, are passed through as they are. The
                    ' column's DataType decides any conversion on assignment.
                    Me(Me.dtX805IP.X805_VarRimFinIRAPColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' After assigning 0 here, IsNull on this column is True, so code that tests for null sees
        ''' the amount as absent rather than zero.
        ''' </summary>
        Public Property X805_CostMatPrimeIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_CostMatPrimeIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                ' Every assignment, including one that stores DBNull, raises the table's
                ' ColumnChanging and ColumnChanged events for this column.
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_CostMatPrimeIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_CostMatPrimeIRAPColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The three numbered properties each map to their own column. Clearing one to 0 leaves the
        ''' other two untouched.
        ''' </summary>
        Public Property X805_SpeTrasCorrIRAP1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrIRAP1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrIRAP1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SpeTrasCorrIRAP1Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_SpeTrasCorrIRAP2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrIRAP2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrIRAP2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SpeTrasCorrIRAP2Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_SpeTrasCorrIRAP3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrIRAP3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrIRAP3Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SpeTrasCorrIRAP3Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_CanLocBeniStruIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_CanLocBeniStruIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_CanLocBeniStruIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_CanLocBeniStruIRAPColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The Cont, Aum and Dim properties are independent columns. No property here derives one
        ''' from the others, so callers must keep any relation between them.
        ''' </summary>
        Public Property X805_ContrErLegge2Cont() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_ContrErLegge2ContColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_ContrErLegge2ContColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ContrErLegge2ContColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_ContrErLegge2Aum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_ContrErLegge2AumColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_ContrErLegge2AumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ContrErLegge2AumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_ContrErLegge2Dim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_ContrErLegge2DimColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_ContrErLegge2DimColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ContrErLegge2DimColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other amounts, a stored 0 cannot be told apart from a value that was never set.
        ''' </summary>
        Public Property X805_CostiServizi2Cont() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_CostiServizi2ContColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_CostiServizi2ContColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_CostiServizi2ContColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_CostiServizi2Aum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_CostiServizi2AumColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_CostiServizi2AumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_CostiServizi2AumColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This property reads and writes the column named after CostiServizi3Dim, not a 2Dim
        ''' column. The name and the column match exactly.
        ''' </summary>
        Public Property X805_CostiServizi3Dim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_CostiServizi3DimColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_CostiServizi3DimColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_CostiServizi3DimColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same read rule as the other amounts: a cell holding text that is not a number also reads
        ''' as 0, so bad data is indistinguishable from zero.
        ''' </summary>
        Public Property X805_AmmoMatCon() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AmmoMatConColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_AmmoMatConColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AmmoMatConColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_AmmoMatAltreAum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AmmoMatAltreAumColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_AmmoMatAltreAumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AmmoMatAltreAumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_AmmoMatAltreDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AmmoMatAltreDimColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_AmmoMatAltreDimColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AmmoMatAltreDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_AmmoImmCon() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AmmoImmConColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_AmmoImmConColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AmmoImmConColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_AmmoImmAltreAum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AmmoImmAltreAumColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_AmmoImmAltreAumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AmmoImmAltreAumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_AmmoImmAltreDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AmmoImmAltreDimColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_AmmoImmAltreDimColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AmmoImmAltreDimColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Negative amounts are stored and returned unchanged. Only an exact zero becomes DBNull.
        ''' </summary>
        Public Property X805_RicvprestIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_RicvprestIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_RicvprestIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_RicvprestIRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_VarRimLavIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarRimLavIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarRimLavIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_VarRimLavIRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_VarCorsoLavIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarCorsoLavIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarCorsoLavIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_VarCorsoLavIRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_IncrImmLavintIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_IncrImmLavintIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_IncrImmLavintIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_IncrImmLavintIRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_AltriRicProvIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AltriRicProvIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_AltriRicProvIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AltriRicProvIRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_IntAProvAssIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_IntAProvAssIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_IntAProvAssIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_IntAProvAssIRAPColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning a value smaller than Decimal's smallest step still compares unequal to 0 only
        ''' if it is non-zero after conversion. A Decimal argument is never rounded by this setter.
        ''' </summary>
        Public Property X805_CostMatPrimeIndIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_CostMatPrimeIndIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_CostMatPrimeIndIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_CostMatPrimeIndIRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_CostiServiziIndIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_CostiServiziIndIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_CostiServiziIndIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_CostiServiziIndIRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_CosBeniTerziIndIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_CosBeniTerziIndIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_CosBeniTerziIndIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_CosBeniTerziIndIRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_AmmImmImmIndIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AmmImmImmIndIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_AmmImmImmIndIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AmmImmImmIndIRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_AmmImmMatIndIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AmmImmMatIndIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_AmmImmMatIndIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AmmImmMatIndIRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_VarMatPriIndIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarMatPriIndIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarMatPriIndIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_VarMatPriIndIRAPColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Reads go through the same conversion as the others. A cell of a wider numeric type
        ''' outside Decimal's range raises an OverflowException that reaches the caller.
        ''' </summary>
        Public Property X805_OneriDivGestIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_OneriDivGestIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_OneriDivGestIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_OneriDivGestIRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_IntPOnIRAP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_IntPOnIRAPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_IntPOnIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_IntPOnIRAPColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Last amount in the row. It follows the same zero-to-DBNull storage rule, so a caller
        ''' that sums all properties gets the same total whether cells are empty or zero.
        ''' </summary>
        Public Property X805_Costiart11c1lB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Costiart11c1lBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Costiart11c1lBColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Costiart11c1lBColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class
