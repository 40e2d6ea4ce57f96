Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X805IPRow
        Inherits System.Data.DataRow
        
        Private dtX805IP As X805IPDataTable
        
        Public Property X805_QuotaIntLeas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_QuotaIntLeasColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_QuotaIntLeasColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_QuotaIntLeasColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_SvalPerdCrediti() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SvalPerdCreditiColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SvalPerdCreditiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SvalPerdCreditiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_ICI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_ICIColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_ICIColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ICIColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_AmmIndMarAvv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AmmIndMarAvvColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_AmmIndMarAvvColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AmmIndMarAvvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_InteressiPassInd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_InteressiPassIndColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_InteressiPassIndColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_InteressiPassIndColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_VarAumIASIFRSc1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarAumIASIFRSc1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarAumIASIFRSc1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_VarAumIASIFRSc1Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_VarAumIASIFRS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarAumIASIFRSColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarAumIASIFRSColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_VarAumIASIFRSColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Ded99AumDiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Ded99AumDivColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Ded99AumDivColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Ded99AumDivColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp1AltVarAum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp1AltVarAumColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp1AltVarAumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp1AltVarAumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp4AltVarAum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp4AltVarAumColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp4AltVarAumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp4AltVarAumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp5AltVarAum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp5AltVarAumColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp5AltVarAumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp5AltVarAumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp6AltVarAum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp6AltVarAumColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp6AltVarAumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp6AltVarAumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp11AltVarAum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp11AltVarAumColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp11AltVarAumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp11AltVarAumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_SpeTrasCorrVarAum1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrVarAum1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarAum1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarAum1Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_SpeTrasCorrVarAum2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrVarAum2Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarAum2Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarAum2Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_SpeTrasCorrVarAum3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrVarAum3Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarAum3Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarAum3Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_AmmMarchiAvv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AmmMarchiAvvColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_AmmMarchiAvvColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AmmMarchiAvvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_UtilFndRiscOnDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_UtilFndRiscOnDedColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_UtilFndRiscOnDedColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_UtilFndRiscOnDedColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_VarDimIASIFRSc1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarDimIASIFRSc1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarDimIASIFRSc1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_VarDimIASIFRSc1Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_VarDimIASIFRS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarDimIASIFRSColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarDimIASIFRSColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_VarDimIASIFRSColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Filler05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Filler05Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Filler05Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Filler05Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp2AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp2AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp2AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp2AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp3AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp3AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp3AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp3AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp4AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp4AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp4AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp4AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp6AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp6AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp6AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp6AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp7AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp7AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp7AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp7AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp8AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp8AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp8AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp8AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp9AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp9AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp9AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp9AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp10AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp10AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp10AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp10AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp11AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp11AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp11AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp11AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_VarDivSucc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarDivSuccColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarDivSuccColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_VarDivSuccColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_SpeTrasCorrVarDim1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrVarDim1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarDim1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarDim1Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_SpeTrasCorrVarDim2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrVarDim2Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarDim2Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarDim2Column) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class
