Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class dsTmpTraSP
    Inherits DataSetBase

    Partial Public Class X802RFRow
        Inherits DataRow


        ''' <summary>
        ''' Every Decimal property below follows the same pattern: null reads as 0 and 0 writes as
        ''' null. A caller cannot tell "never set" from "set to zero" through the property, and must
        ''' test the column for DBNull directly where that difference matters.
        ''' </summary>
        Public Property X802_VarDimVal75() As Decimal
            Get
                ' Only InvalidCastException is absorbed, which is what converting DBNull to
                ' Decimal raises, so an empty column reads as 0. Any other failure, such as
                ' reading a deleted row, still propagates to the caller.
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal75Column), Decimal)
                Catch e As InvalidCastException
                    ' The fallback is the same zero the setter clears, which keeps a write of 0
                    ' followed by a read consistent.
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                ' A zero amount is written as DBNull rather than 0, so the column holds either a
                ' non-zero value or null, never a stored zero. Decimal equality ignores scale and
                ' sign, so 0.00 and -0 are cleared as well. Reading back then gives plain 0, and
                ' the scale of 0.00 is lost.
                If value = 0 Then
                    ' Writing DBNull requires the column to allow nulls; if AllowDBNull is false,
                    ' ADO.NET throws NoNullAllowedException here, so assigning 0 would fail where
                    ' any other amount succeeds.
                    Me(Me.dtX802RF.X802_VarDimVal75Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal75Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarDimVal76() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal76Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarDimVal76Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal76Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarDimVal81() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal81Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarDimVal81Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal81Column) = value
                End If
            End Set
        End Property


        ''' <summary>
        ''' Filler columns use the same zero-to-null rule as the amounts, so a filler written as 0
        ''' cannot be told apart from one never written.
        ''' </summary>
        Public Property X802_Filler22() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_Filler22Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_Filler22Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler22Column) = value
                End If
            End Set
        End Property


        Public Property X802_Filler23() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_Filler23Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_Filler23Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler23Column) = value
                End If
            End Set
        End Property


        Public Property X802_FlagCassa() As Boolean
            Get
                ' A null flag falls into the catch and reads as False, matching the setter, so
                ' writing False and reading it back gives False again.
                Try
                    Return CType(Me(Me.dtX802RF.X802_FlagCassaColumn), Boolean)
                Catch e As InvalidCastException
                    Return CType(False, Boolean)
                End Try
            End Get
            Set(ByVal value As Boolean)
                ' False is cleared to DBNull, so this setter only ever stores True, and a null is
                ' read back as False. Filters or expressions on the raw column must test for null,
                ' not for False, or they will miss rows whose flag was set to False.
                If value = False Then
                    Me(Me.dtX802RF.X802_FlagCassaColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_FlagCassaColumn) = value
                End If
            End Set
        End Property


        ''' <summary>
        ''' The position components follow the zero-to-null rule too. Summing them through the
        ''' properties counts nulls as 0; for example, 5, null, 3 and null give 8.
        ''' </summary>
        Public Property X802_CompPosZ901() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_CompPosZ901Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_CompPosZ901Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CompPosZ901Column) = value
                End If
            End Set
        End Property


        Public Property X802_CompPosZ902() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_CompPosZ902Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_CompPosZ902Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CompPosZ902Column) = value
                End If
            End Set
        End Property


        Public Property X802_CompPosZ903() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_CompPosZ903Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_CompPosZ903Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CompPosZ903Column) = value
                End If
            End Set
        End Property


        Public Property X802_CompPosZ904() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_CompPosZ904Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_CompPosZ904Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CompPosZ904Column) = value
                End If
            End Set
        End Property


        ''' <summary>
        ''' Negative amounts are stored as given; only an exact zero is cleared, so a sign change
        ''' through zero passes through a null column.
        ''' </summary>
        Public Property X802_VarAumVal67() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal67Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarAumVal67Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal67Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarAumVal69() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal69Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarAumVal69Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal69Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarDimVal86() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal86Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarDimVal86Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal86Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarDimVal89() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal89Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarDimVal89Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal89Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarAumVal41() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal41Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarAumVal41Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal41Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarAumVal51() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal51Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarAumVal51Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal51Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarAumVal70() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal70Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarAumVal70Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal70Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarAumVal71() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarAumVal71Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarAumVal71Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAumVal71Column) = value
                End If
            End Set
        End Property


        ''' <summary>
        ''' VarDimVal51 and VarAumVal51 are separate columns with the same number; writing one never
        ''' changes the other.
        ''' </summary>
        Public Property X802_VarDimVal51() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal51Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarDimVal51Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal51Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarDimVal91() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal91Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarDimVal91Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal91Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarDimVal92() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal92Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarDimVal92Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal92Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarDimVal93() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal93Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarDimVal93Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal93Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarDimVal94() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal94Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarDimVal94Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal94Column) = value
                End If
            End Set
        End Property


        Public Property X802_VarDimVal97() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal97Column), Decimal)
                Catch e As InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = 0 Then
                    Me(Me.dtX802RF.X802_VarDimVal97Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal97Column) = value
                End If
            End Set
        End Property

    End Class

End Class
