Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTmpTraSP
    Inherits DataSetBase
    
    Partial Public Class X802RFRow
        Inherits DataRow
        
        ''' <summary>
        ''' Each figure is read and written the same way: an empty or non-convertible cell reads as
        ''' 0, and storing 0 empties the cell. Setting 0 and then reading gives 0, but the cell is
        ''' left as DBNull rather than 0.
        ''' </summary>
        Public Property X802_S58_c2AltreAttFin() As Decimal
            Get
                ' An empty cell holds DBNull, and casting it to Decimal raises
                ' InvalidCastException, which is caught below. Only that exception is caught; any
                ' other error from the read reaches the caller.
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S58_c2AltreAttFinColumn),Decimal)
                Catch e As InvalidCastException
                    ' Nothing is decimal zero here, so an empty cell reads the same as a stored
                    ' zero. Callers cannot tell an unset figure from a real zero through this
                    ' property.
                    Return Nothing
                End Try
            End Get
            Set
                ' Value = Nothing compares with decimal zero, so every zero, including 0.00 or -0,
                ' clears the cell. A later read gives back plain 0 without the scale, and
                ' DataRow.IsNull on the column is then true.
                If (value = Nothing) Then
                    ' Clearing the cell instead of writing 0 keeps the rule that a zero figure is
                    ' always kept as empty. Any code that reads the column directly must treat
                    ' DBNull as zero.
                    Me(Me.dtX802RF.X802_S58_c2AltreAttFinColumn) = System.Convert.DBNull
                Else
                    ' Only an exact zero is cleared. A value such as -0.01 is stored unchanged,
                    ' with bridator sign and scale.
                    Me(Me.dtX802RF.X802_S58_c2AltreAttFinColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like X802_S58_c2AltreAttFin: an empty cell reads 0, and writing 0 empties it.
        ''' </summary>
        Public Property X802_S59_c1ImpDiff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S59_c1ImpDiffColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S59_c1ImpDiffColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S59_c1ImpDiffColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Second column for the same line as X802_S59_c1ImpDiff. Each column is set and cleared on
        ''' bridator own, and writing one never changes the other.
        ''' </summary>
        Public Property X802_S59_c2ImpDiff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S59_c2ImpDiffColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S59_c2ImpDiffColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S59_c2ImpDiffColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same read and write rules as the other figures. Writing 0 here leaves X802_S60_c2InvImm
        ''' untouched.
        ''' </summary>
        Public Property X802_S60_c1InvImm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S60_c1InvImmColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S60_c1InvImmColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S60_c1InvImmColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S60_c2InvImm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S60_c2InvImmColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S60_c2InvImmColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S60_c2InvImmColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Zero is stored as an empty cell, so a row with every figure at 0 has all these columns
        ''' DBNull.
        ''' </summary>
        Public Property X802_S61_c1Rim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S61_c1RimColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S61_c1RimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S61_c1RimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S61_c2Rim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S61_c2RimColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S61_c2RimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S61_c2RimColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Negative amounts are stored as given. Only zero is turned into DBNull.
        ''' </summary>
        Public Property X802_S62_c1Crediti() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S62_c1CreditiColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S62_c1CreditiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S62_c1CreditiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S62_c2Crediti() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S62_c2CreditiColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S62_c2CreditiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S62_c2CreditiColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same null and zero handling as the other figures.
        ''' </summary>
        Public Property X802_S63_c1AttFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S63_c1AttFinColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S63_c1AttFinColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S63_c1AttFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S63_c2AttFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S63_c2AttFinColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S63_c2AttFinColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S63_c2AttFinColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An empty cell and a stored zero both read 0, so sums over these properties need no null
        ''' check.
        ''' </summary>
        Public Property X802_S64_c1FondiLiq() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S64_c1FondiLiqColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S64_c1FondiLiqColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S64_c1FondiLiqColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S64_c2FondiLiq() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S64_c2FondiLiqColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S64_c2FondiLiqColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S64_c2FondiLiqColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same read and write rules as the other figures.
        ''' </summary>
        Public Property X802_S65_c1LavCorso() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S65_c1LavCorsoColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S65_c1LavCorsoColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S65_c1LavCorsoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S65_c2LavCorso() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S65_c2LavCorsoColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S65_c2LavCorsoColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S65_c2LavCorsoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S66_c1CapSociale() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S66_c1CapSocialeColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S66_c1CapSocialeColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S66_c1CapSocialeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S66_c2CapSociale() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S66_c2CapSocialeColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S66_c2CapSocialeColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S66_c2CapSocialeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S66_c3CapSociale() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S66_c3CapSocialeColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S66_c3CapSocialeColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S66_c3CapSocialeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S66_c4CapSociale() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S66_c4CapSocialeColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S66_c4CapSocialeColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S66_c4CapSocialeColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same null and zero handling as the other figures.
        ''' </summary>
        Public Property X802_S67_c1Riserve() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S67_c1RiserveColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S67_c1RiserveColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S67_c1RiserveColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S67_c2Riserve() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S67_c2RiserveColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S67_c2RiserveColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S67_c2RiserveColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Negative amounts are kept as given. Only zero becomes DBNull.
        ''' </summary>
        Public Property X802_S68_c1UtiliEsPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S68_c1UtiliEsPrecColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S68_c1UtiliEsPrecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S68_c1UtiliEsPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S68_c2UtiliEsPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S68_c2UtiliEsPrecColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S68_c2UtiliEsPrecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S68_c2UtiliEsPrecColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same read and write rules as the other figures.
        ''' </summary>
        Public Property X802_S69_c1UtiliEs() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S69_c1UtiliEsColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S69_c1UtiliEsColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S69_c1UtiliEsColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S69_c2UtiliEs() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S69_c2UtiliEsColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S69_c2UtiliEsColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S69_c2UtiliEsColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same null and zero handling as the other figures.
        ''' </summary>
        Public Property X802_S70_c1FinObblig() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S70_c1FinObbligColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S70_c1FinObbligColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S70_c1FinObbligColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S70_c2FinObblig() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S70_c2FinObbligColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S70_c2FinObbligColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S70_c2FinObbligColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An empty cell reads 0, so a missing amount adds nothing to a total.
        ''' </summary>
        Public Property X802_S71_c1Banche() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S71_c1BancheColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S71_c1BancheColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S71_c1BancheColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S71_c2Banche() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S71_c2BancheColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S71_c2BancheColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S71_c2BancheColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same read and write rules as the other figures.
        ''' </summary>
        Public Property X802_S72_c1AltrePass() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S72_c1AltrePassColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S72_c1AltrePassColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S72_c1AltrePassColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S72_c2AltrePass() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S72_c2AltrePassColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S72_c2AltrePassColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S72_c2AltrePassColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Separate column from X802_S59_c1ImpDiff, even though the name ends the same way. Writing
        ''' one never changes the other.
        ''' </summary>
        Public Property X802_S73_c1ImpDiff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S73_c1ImpDiffColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S73_c1ImpDiffColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S73_c1ImpDiffColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S73_c2ImpDiff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S73_c2ImpDiffColumn),Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_S73_c2ImpDiffColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S73_c2ImpDiffColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class
