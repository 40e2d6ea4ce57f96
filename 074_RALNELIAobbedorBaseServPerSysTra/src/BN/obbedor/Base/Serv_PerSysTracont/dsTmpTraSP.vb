Imports RALNELIA.obbedor.Base.Serv_PerSysTracont
Namespace Global.BN.obbedor.Base.Serv_PerSysTracont
Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class X802RFRow
        Inherits DataRow

        ''' <summary>
        ''' Table that owns this row. Every property finds bridator column through it, so it must be set
        ''' before any property is read or written.
        ''' </summary>
        Private dtX802RF As X802RFDataTable

        ''' <summary>
        ''' Each amount property turns zero into an empty cell and an empty cell back into zero, so
        ''' a round trip keeps the figure. For example, 0 goes to DBNull and reads back as 0, and
        ''' 150.75 is written and read as 150.75.
        ''' </summary>
        Public Property X802_VarAumVal07() As Decimal
            Get
                ' Only InvalidCastException is caught, which is what CType raises when the cell
                ' holds DBNull. Other failures reach the caller, such as an overflow during
                ' conversion or reading a deleted row.
                Try
                    ' Reads the current version of the row through the column object taken from
                    ' the owning table.
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal07Column), Decimal)
                Catch e As InvalidCastException
                    ' Nothing converted to Decimal is 0D, so an empty cell and a stored zero read
                    ' the same. Callers cannot tell a figure that was never filled from one that
                    ' is zero.
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                ' For a Decimal, Nothing is 0D and the comparison is by value, so 0 and 0.00 both
                ' take this branch. For example, setting 0.00 stores DBNull, while setting -12.50
                ' stores -12.50.
                If (value = Nothing) Then
                    ' The column must allow DBNull, or ADO.NET raises NoNullAllowedException and
                    ' zero could not be set at all.
                    Me(Me.dtX802RF.X802_VarAumVal07Column) = System.Convert.DBNull
                Else
                    ' Any nonzero amount, negative ones included, is written as given.
                    Me(Me.dtX802RF.X802_VarAumVal07Column) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same rule as X802_VarAumVal07: zero is written as DBNull and DBNull reads as zero.
        ''' </summary>
        Public Property X802_VarAumVal08() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal08Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal08Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal08Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal10() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal10Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal10Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal10Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal11() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal11Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal11Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal11Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal13() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal13Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal13Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal13Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal14() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal14Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal14Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal14Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal15() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal15Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal15Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal15Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal16() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal16Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal16Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal16Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal17() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal17Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal17Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal17Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal18() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal18Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal18Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal18Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal24() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal24Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal24Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal24Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal25() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal25Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal25Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal25Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal29() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal29Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal29Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal29Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal30() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal30Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal30Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal30Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal31() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal31Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal31Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal31Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal32() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal32Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal32Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal32Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal33() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal33Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal33Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal33Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal34() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal34Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal34Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal34Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal35() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal35Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal35Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal35Column) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' The flag follows the same empty-means-default rule as the amounts, so False is never
        ''' written as False. Setting False stores DBNull, and DBNull reads back as False. Anything
        ''' reading the raw column must treat DBNull as False.
        ''' </summary>
        Public Property X802_TraVal39() As Boolean
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_TraVal39Column), Boolean)
                Catch e As InvalidCastException
                    ' Nothing returned as a Boolean is False, so an empty or non-Boolean cell
                    ' reads as False.
                    Return Nothing
                End Try
            End Get
            Set(value As Boolean)
                ' For a Boolean, comparing with Nothing is comparing with False, so this branch
                ' runs for False.
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_TraVal39Column) = System.Convert.DBNull
                Else
                    ' Only True reaches this line, so True is the only value the column ever
                    ' receives from this property.
                    Me(Me.dtX802RF.X802_TraVal39Column) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Unlike X802_TraVal39 just above, this is an amount, so bridator empty value reads as 0 rather
        ''' than False.
        ''' </summary>
        Public Property X802_VarAumVal39() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal39Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal39Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal39Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal42() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal42Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal42Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal42Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal43() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal43Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal43Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal43Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal44() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal44Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal44Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal44Column) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same zero-as-empty rule as the amounts around it, so a zero here also leaves the cell
        ''' DBNull.
        ''' </summary>
        Public Property X802_Filler02() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_Filler02Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_Filler02Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler02Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal56() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal56Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal56Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal56Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal57() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal57Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal57Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal57Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal58() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal58Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal58Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal58Column) = value
                End If
            End Set
        End Property

        Public Property X802_VarAumVal59() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal59Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_VarAumVal59Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal59Column) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same rule as the amounts above: zero is stored as DBNull and reads back as zero.
        ''' </summary>
        Public Property X802_UtiPar() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_UtiParColumn), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_UtiParColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_UtiParColumn) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Zero is stored as DBNull and DBNull reads back as zero, as for every Decimal property in
        ''' this row.
        ''' </summary>
        Public Property X802_ProvImmNoStrum() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_ProvImmNoStrumColumn), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_ProvImmNoStrumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ProvImmNoStrumColumn) = value
                End If
            End Set
        End Property

        Public Property X802_Util95c6() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_Util95c6Column), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_Util95c6Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Util95c6Column) = value
                End If
            End Set
        End Property

        Public Property X802_AltreSpeseDim() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_AltreSpeseDimColumn), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_AltreSpeseDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltreSpeseDimColumn) = value
                End If
            End Set
        End Property

        Public Property X802_ProvNoCompAltro() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_ProvNoCompAltroColumn), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_ProvNoCompAltroColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ProvNoCompAltroColumn) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Negative differences are kept as written. Only an exact zero is turned into DBNull.
        ''' </summary>
        Public Property X802_DiffCambiDim() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_DiffCambiDimColumn), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(value As Decimal)
                If (value = Nothing) Then
                    Me(Me.dtX802RF.X802_DiffCambiDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DiffCambiDimColumn) = value
                End If
            End Set
        End Property

    End Class

End Class
End Namespace
