Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTmpTraSP
    Inherits DataSetBase
    
    Partial Public Class X802RFRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Amount field where zero and database null are one state. The setter stores 0 as null and
        ''' the getter reads null back as 0, so callers cannot tell "never set" from "set to zero".
        ''' </summary>
        Public Property X802_VarDimVal17() As Decimal
            Get
                Try 
                    ' A DBNull cell cannot be converted to Decimal and raises
                    ' InvalidCastException. That is the path that turns null into 0. Other
                    ' failures, such as reading a deleted row, are not caught and still propagate.
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal17Column),Decimal)
                Catch e As System.InvalidCastException
                    ' New Decimal() is 0D, the value the setter maps back to null. Reading an
                    ' empty cell and writing the result back therefore leaves it null.
                    Return New Decimal()
                End Try
            End Get
            Set
                ' Decimal equality ignores scale, so 0.00 also counts as zero and is stored as
                ' null. Negative amounts are not zero and are stored as given.
                If (value = 0) Then
                    ' If the column does not allow nulls, ADO.NET rejects this assignment with an
                    ' exception instead of storing zero.
                    Me(Me.dtX802RF.X802_VarDimVal17Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal17Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same zero-as-null rule as X802_VarDimVal17. A real zero cannot be recorded through this
        ''' property.
        ''' </summary>
        Public Property X802_Filler05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler05Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler05Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler05Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Zero is written as null and null reads as zero, as in X802_VarDimVal17.
        ''' </summary>
        Public Property X802_VarDimVal24() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal24Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal24Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal24Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Any nonzero value, positive or negative, is stored unchanged. Only exactly zero becomes
        ''' null.
        ''' </summary>
        Public Property X802_VarDimVal30() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal30Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal30Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal30Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the X802_VarDimVal17 null mapping. Only a cast failure on read is absorbed.
        ''' </summary>
        Public Property X802_VarDimVal31() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal31Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal31Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal31Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Zero and null are interchangeable here, so a sum over this field treats empty rows as 0.
        ''' </summary>
        Public Property X802_VarDimVal32() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal32Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal32Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal32Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same zero-as-null mapping as the other amount fields of this row.
        ''' </summary>
        Public Property X802_VarDimVal33() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal33Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal33Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal33Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Reads never return a null marker. An unset cell comes back as 0.
        ''' </summary>
        Public Property X802_VarDimVal34() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal34Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal34Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal34Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Writing 0 clears the cell to database null rather than storing a zero amount.
        ''' </summary>
        Public Property X802_VarDimVal40() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal40Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal40Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal40Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the X802_VarDimVal17 mapping for both read and write.
        ''' </summary>
        Public Property X802_VarDimVal42() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal42Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal42Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal42Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Zero written here becomes null, and null reads back as zero.
        ''' </summary>
        Public Property X802_VarDimVal50() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal50Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal50Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal50Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same zero-as-null rule as X802_Filler05.
        ''' </summary>
        Public Property X802_Filler06() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler06Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler06Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler06Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nonzero values pass through unchanged. Zero clears the cell.
        ''' </summary>
        Public Property X802_VarDimVal52() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal52Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal52Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal52Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the X802_VarDimVal17 mapping.
        ''' </summary>
        Public Property X802_VarDimVal55() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal55Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal55Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal55Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Reads of an empty cell return 0 rather than throwing.
        ''' </summary>
        Public Property X802_VarDimVal56() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal56Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal56Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal56Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Zero and null are one state for this field.
        ''' </summary>
        Public Property X802_VarDimVal57() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal57Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal57Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal57Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the X802_VarDimVal17 mapping.
        ''' </summary>
        Public Property X802_VarDimVal58() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal58Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal58Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal58Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Writing 0 stores null, so the cell looks unset afterwards.
        ''' </summary>
        Public Property X802_VarDimVal59() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal59Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal59Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal59Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same zero-as-null rule as the other amount fields.
        ''' </summary>
        Public Property X802_VarDimVal60() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal60Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal60Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal60Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the X802_VarDimVal17 mapping.
        ''' </summary>
        Public Property X802_VarDimVal61() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal61Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal61Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal61Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Reads of an empty cell return 0.
        ''' </summary>
        Public Property X802_VarDimVal62() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal62Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal62Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal62Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Zero is stored as null.
        ''' </summary>
        Public Property X802_VarDimVal63() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal63Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal63Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal63Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the X802_VarDimVal17 mapping.
        ''' </summary>
        Public Property X802_VarDimVal64() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal64Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal64Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal64Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same zero-as-null rule as X802_Filler05.
        ''' </summary>
        Public Property X802_Filler24() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler24Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler24Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler24Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same zero-as-null rule as X802_Filler05.
        ''' </summary>
        Public Property X802_Filler26() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler26Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler26Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler26Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same zero-as-null rule as X802_Filler05.
        ''' </summary>
        Public Property X802_Filler07() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler07Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler07Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler07Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same zero-as-null rule as X802_Filler05.
        ''' </summary>
        Public Property X802_Filler08() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler08Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler08Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler08Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same zero-as-null rule as X802_Filler05.
        ''' </summary>
        Public Property X802_Filler09() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler09Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler09Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler09Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Total field with the same zero-as-null rule. A total of exactly 0 is stored as null and
        ''' reads back as 0.
        ''' </summary>
        Public Property X802_ReddPart_TOT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ReddPart_TOTColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_ReddPart_TOTColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ReddPart_TOTColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Total field with the same zero-as-null rule as X802_ReddPart_TOT.
        ''' </summary>
        Public Property X802_PerdPart_TOT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PerdPart_TOTColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PerdPart_TOTColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PerdPart_TOTColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Zero is written as null and null reads as zero, as in X802_VarDimVal17.
        ''' </summary>
        Public Property X802_ProvEse_c1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ProvEse_c1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_ProvEse_c1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ProvEse_c1Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Code field of at most three characters, where the empty string and database null are one
        ''' state. "" is stored as null and null reads back as "".
        ''' </summary>
        Public Property X802_S24_c1Num() As String
            Get
                Try 
                    ' A DBNull cell cannot be converted to String and raises InvalidCastException.
                    ' That is what produces "" on read.
                    Return CType(Me(Me.dtX802RF.X802_S24_c1NumColumn),String)
                Catch e As System.InvalidCastException
                    ' Callers never get Nothing from this getter for a null cell. They get "".
                    Return ""
                End Try
            End Get
            Set
                ' VB string comparison treats Nothing as equal to "", so Nothing also clears the
                ' column and never reaches Left.
                If (value = "") Then
                    Me(Me.dtX802RF.X802_S24_c1NumColumn) = System.Convert.DBNull
                Else
                    ' Longer input is cut without notice, for example "ABCDE" is stored as "ABC".
                    ' Shorter input such as "7" is stored unchanged, and no padding or trimming is
                    ' applied, so " 7" keeps bridator space. A value read back can differ from the
                    ' value written.
                    Me(Me.dtX802RF.X802_S24_c1NumColumn) = Left(value, 3)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Amount with the same zero-as-null rule as X802_VarDimVal17.
        ''' </summary>
        Public Property X802_S24_c2Imp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S24_c2ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S24_c2ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S24_c2ImpColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same three-character and empty-as-null rules as X802_S24_c1Num.
        ''' </summary>
        Public Property X802_S24_c3Num() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S24_c3NumColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_S24_c3NumColumn) = System.Convert.DBNull
                Else
                    ' Only the first three characters are kept, as in X802_S24_c1Num.
                    Me(Me.dtX802RF.X802_S24_c3NumColumn) = Left(value, 3)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Amount with the same zero-as-null rule as X802_VarDimVal17.
        ''' </summary>
        Public Property X802_S24_c4Imp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S24_c4ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S24_c4ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S24_c4ImpColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class
