Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class X804RERow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' This is the numeric accessor pattern repeated by every Decimal field in this row. A null
        ''' cell reads as 0, and writing 0 stores null, so the pair round-trips consistently.
        ''' </summary>
        Public Property X804_E18 As Decimal
            Get
                Try
                    ' CType cannot turn DBNull into a Decimal, which is why a null cell raises the
                    ' cast error handled below.
                    Return CType(Me(Me.dtX804RE.X804_E18Column), Decimal)
                Catch e As System.InvalidCastException
                    ' A null cell lands here and reads as 0. Since the setter stores 0 as null,
                    ' callers cannot tell a zero from a missing value. Only InvalidCastException
                    ' is caught, so any other failure, such as a column missing from the table,
                    ' still reaches the caller.
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                ' Any value equal to zero, including 0.00, is stored as DBNull and never as a
                ' number. Negative amounts are stored unchanged, so only exact zero is cleared.
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_E18Column) = System.Convert.DBNull
                Else
                    ' The value is stored as passed, with no rounding or scale applied by this
                    ' setter.
                    Me(Me.dtX804RE.X804_E18Column) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' This amount uses the shared Decimal pattern: a null cell reads as 0 and writing 0 stores
        ''' null.
        ''' </summary>
        Public Property X804_E19CostiCarb As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_E19CostiCarbColumn), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_E19CostiCarbColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E19CostiCarbColumn) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' This amount uses the shared Decimal pattern: a null cell reads as 0 and writing 0 stores
        ''' null.
        ''' </summary>
        Public Property X804_E19Altre As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_E19AltreColumn), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_E19AltreColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E19AltreColumn) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' This is a numeric filler field, yet it still follows the zero-to-null rule of the other
        ''' amounts.
        ''' </summary>
        Public Property X804_Filler04 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_Filler04Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_Filler04Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler04Column) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' This numeric filler field follows the same zero-to-null rule as X804_Filler04.
        ''' </summary>
        Public Property X804_Filler05 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_Filler05Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_Filler05Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler05Column) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' This amount uses the shared Decimal pattern: a null cell reads as 0 and writing 0 stores
        ''' null.
        ''' </summary>
        Public Property X804_E19c3 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_E19c3Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_E19c3Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E19c3Column) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' This code field is one character wide, and the setter enforces that width.
        ''' </summary>
        Public Property X804_C_TipoTras As String
            Get
                Try
                    ' After any write through this property, the stored text is at most one
                    ' character long.
                    Return CType(Me(Me.dtX804RE.X804_C_TipoTrasColumn), String)
                Catch e As System.InvalidCastException
                    ' A null cell reads as empty text, mirroring the setter, so empty and missing
                    ' cannot be told apart.
                    Return ""
                End Try
            End Get
            Set(value As String)
                ' In Visual Basic, Nothing compares equal to "", so both a null reference and
                ' empty text clear the field to DBNull. Blank text such as " " is not empty and is
                ' stored as given.
                If (value = "") Then
                    Me(Me.dtX804RE.X804_C_TipoTrasColumn) = System.Convert.DBNull
                Else
                    ' Only the first character is kept, so "AB" is stored as "A". Longer input is
                    ' cut without any error, and reading the field back returns the cut value, not
                    ' the text that was written.
                    Me(Me.dtX804RE.X804_C_TipoTrasColumn) = Left(value, 1)
                End If
            End Set
        End Property

        Public Property X804_C_GGCalc_18 As Decimal
            Get
                Try
                    ' This day count follows the same rule as the amounts: writing 0 clears the
                    ' cell, and reading a cleared cell gives 0.
                    Return CType(Me(Me.dtX804RE.X804_C_GGCalc_18Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_GGCalc_18Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_GGCalc_18Column) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' This is a three-character text field. Writing empty text or Nothing clears it to DBNull.
        ''' </summary>
        Public Property X804_C_GGPeriodo_18 As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_GGPeriodo_18Column), String)
                Catch e As System.InvalidCastException
                    ' A null period reads as empty text, which is also the value that clears it.
                    Return ""
                End Try
            End Get
            Set(value As String)
                If (value = "") Then
                    Me(Me.dtX804RE.X804_C_GGPeriodo_18Column) = System.Convert.DBNull
                Else
                    ' The period text is cut to three characters, so "1234" is stored as "123".
                    ' Shorter text such as "12" is stored as given, with no padding.
                    Me(Me.dtX804RE.X804_C_GGPeriodo_18Column) = Left(value, 3)
                End If
            End Set
        End Property

        Public Property X804_C_GGCalc_19 As Decimal
            Get
                Try
                    ' A day count of 0 cannot be stored as a number. It is kept as null and reads
                    ' back as 0.
                    Return CType(Me(Me.dtX804RE.X804_C_GGCalc_19Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_GGCalc_19Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_GGCalc_19Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_GGPeriodo_19 As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_GGPeriodo_19Column), String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(value As String)
                If (value = "") Then
                    Me(Me.dtX804RE.X804_C_GGPeriodo_19Column) = System.Convert.DBNull
                Else
                    ' The text is cut to three characters, the same width as X804_C_GGPeriodo_18.
                    Me(Me.dtX804RE.X804_C_GGPeriodo_19Column) = Left(value, 3)
                End If
            End Set
        End Property

        Public Property X804_C_GGCalc_20 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_GGCalc_20Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_GGCalc_20Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_GGCalc_20Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_GGPeriodo_20 As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_GGPeriodo_20Column), String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(value As String)
                If (value = "") Then
                    Me(Me.dtX804RE.X804_C_GGPeriodo_20Column) = System.Convert.DBNull
                Else
                    ' The text is cut to three characters, the same width as the other period
                    ' fields.
                    Me(Me.dtX804RE.X804_C_GGPeriodo_20Column) = Left(value, 3)
                End If
            End Set
        End Property

        Public Property X804_C_GGCalc_21 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_GGCalc_21Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_GGCalc_21Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_GGCalc_21Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_GGPeriodo_21 As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_GGPeriodo_21Column), String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(value As String)
                If (value = "") Then
                    Me(Me.dtX804RE.X804_C_GGPeriodo_21Column) = System.Convert.DBNull
                Else
                    ' The text is cut to three characters, the same width as the other period
                    ' fields.
                    Me(Me.dtX804RE.X804_C_GGPeriodo_21Column) = Left(value, 3)
                End If
            End Set
        End Property

        Public Property X804_C_GGCalc_22 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_GGCalc_22Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_GGCalc_22Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_GGCalc_22Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_GGPeriodo_22 As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_GGPeriodo_22Column), String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(value As String)
                If (value = "") Then
                    Me(Me.dtX804RE.X804_C_GGPeriodo_22Column) = System.Convert.DBNull
                Else
                    ' The text is cut to three characters, the same width as the other period
                    ' fields.
                    Me(Me.dtX804RE.X804_C_GGPeriodo_22Column) = Left(value, 3)
                End If
            End Set
        End Property

        Public Property X804_C_Cos5_18 As Decimal
            Get
                Try
                    ' An amount of 0 is stored as null. Code that needs to tell "zero" from "not
                    ' given" cannot do it through this property.
                    Return CType(Me(Me.dtX804RE.X804_C_Cos5_18Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_Cos5_18Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_Cos5_18Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_Cos5_19 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_Cos5_19Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_Cos5_19Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_Cos5_19Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_Cos5_20 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_Cos5_20Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_Cos5_20Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_Cos5_20Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_Cos5_21 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_Cos5_21Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_Cos5_21Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_Cos5_21Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_Cos5_22 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_Cos5_22Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_Cos5_22Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_Cos5_22Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_Cos5_23 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_Cos5_23Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_Cos5_23Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_Cos5_23Column) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' This amount uses the shared Decimal pattern: writing 0 clears the cell and a cleared
        ''' cell reads as 0.
        ''' </summary>
        Public Property X804_C_Spe5_18 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_Spe5_18Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_Spe5_18Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_Spe5_18Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_Spe5_19 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_Spe5_19Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_Spe5_19Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_Spe5_19Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_Spe5_20 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_Spe5_20Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_Spe5_20Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_Spe5_20Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_Spe5_21 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_Spe5_21Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_Spe5_21Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_Spe5_21Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_Spe5_22 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_Spe5_22Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_Spe5_22Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_Spe5_22Column) = value
                End If
            End Set
        End Property

        Public Property X804_C_Spe5_23 As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_C_Spe5_23Column), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_C_Spe5_23Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_C_Spe5_23Column) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' This count is held as text, not as a number, so it is not covered by the zero-to-null
        ''' rule of the Decimal fields. Only empty text clears it.
        ''' </summary>
        Public Property X804_S24_c1Num As String
            Get
                Try
                    ' A null cell reads as empty text.
                    Return CType(Me(Me.dtX804RE.X804_S24_c1NumColumn), String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(value As String)
                If (value = "") Then
                    Me(Me.dtX804RE.X804_S24_c1NumColumn) = System.Convert.DBNull
                Else
                    ' The text is cut to three characters. Because it stays text, leading zeros
                    ' such as "007" are kept as written.
                    Me(Me.dtX804RE.X804_S24_c1NumColumn) = Left(value, 3)
                End If
            End Set
        End Property

        ''' <summary>
        ''' This amount follows the Decimal pattern: a null cell reads as 0 and writing 0 stores
        ''' null.
        ''' </summary>
        Public Property X804_S24_c2Imp As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_S24_c2ImpColumn), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_S24_c2ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_S24_c2ImpColumn) = value
                End If
            End Set
        End Property

        Public Property X804_S24_c3Num As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_S24_c3NumColumn), String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(value As String)
                If (value = "") Then
                    Me(Me.dtX804RE.X804_S24_c3NumColumn) = System.Convert.DBNull
                Else
                    ' The text is cut to three characters, like X804_S24_c1Num, and leading zeros
                    ' are kept.
                    Me(Me.dtX804RE.X804_S24_c3NumColumn) = Left(value, 3)
                End If
            End Set
        End Property

        ''' <summary>
        ''' This amount follows the Decimal pattern: 0 and null are treated as the same value.
        ''' </summary>
        Public Property X804_S24_c4Imp As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_S24_c4ImpColumn), Decimal)
                Catch e As System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set(value As Decimal)
                If (value = CType(0, Decimal)) Then
                    Me(Me.dtX804RE.X804_S24_c4ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_S24_c4ImpColumn) = value
                End If
            End Set
        End Property

        Public Property X804_S25_c1Num As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_S25_c1NumColumn), String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(value As String)
                If (value = "") Then
                    Me(Me.dtX804RE.X804_S25_c1NumColumn) = System.Convert.DBNull
                Else
                    ' The text is cut to three characters. Writing "" or Nothing clears the field
                    ' instead of storing empty text.
                    Me(Me.dtX804RE.X804_S25_c1NumColumn) = Left(value, 3)
                End If
            End Set
        End Property
    End Class

End Class
