Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Items 03 to 10 follow the same accessor pattern: the column object and bridator name go
        ''' to the base GetFieldString/SetField. Yes/No are held as strings with no check in this
        ''' class, so any text passes straight through to SetField.
        ''' </summary>
        Public Property ChkLst_Altro03Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro03YesColumn), Me.dt750_088.ChkLst_Altro03YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro03YesColumn), value, Me.dt750_088.ChkLst_Altro03YesColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The No column is separate from Yes and is stored independently. Nothing here stops both,
        ''' or neither, from holding a value.
        ''' </summary>
        Public Property ChkLst_Altro03No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro03NoColumn), Me.dt750_088.ChkLst_Altro03NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro03NoColumn), value, Me.dt750_088.ChkLst_Altro03NoColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Cod and Dex for an item are independent columns. Setting one never clears or checks the
        ''' other.
        ''' </summary>
        Public Property ChkLst_Altro04Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro04CodColumn), Me.dt750_088.ChkLst_Altro04CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro04CodColumn), value, Me.dt750_088.ChkLst_Altro04CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro04Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro04DexColumn), Me.dt750_088.ChkLst_Altro04DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro04DexColumn), value, Me.dt750_088.ChkLst_Altro04DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro04Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro04YesColumn), Me.dt750_088.ChkLst_Altro04YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro04YesColumn), value, Me.dt750_088.ChkLst_Altro04YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro04No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro04NoColumn), Me.dt750_088.ChkLst_Altro04NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro04NoColumn), value, Me.dt750_088.ChkLst_Altro04NoColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro05Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro05CodColumn), Me.dt750_088.ChkLst_Altro05CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro05CodColumn), value, Me.dt750_088.ChkLst_Altro05CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro05Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro05DexColumn), Me.dt750_088.ChkLst_Altro05DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro05DexColumn), value, Me.dt750_088.ChkLst_Altro05DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro05Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro05YesColumn), Me.dt750_088.ChkLst_Altro05YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro05YesColumn), value, Me.dt750_088.ChkLst_Altro05YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro05No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro05NoColumn), Me.dt750_088.ChkLst_Altro05NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro05NoColumn), value, Me.dt750_088.ChkLst_Altro05NoColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro06Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro06CodColumn), Me.dt750_088.ChkLst_Altro06CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro06CodColumn), value, Me.dt750_088.ChkLst_Altro06CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro06Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro06DexColumn), Me.dt750_088.ChkLst_Altro06DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro06DexColumn), value, Me.dt750_088.ChkLst_Altro06DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro06Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro06YesColumn), Me.dt750_088.ChkLst_Altro06YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro06YesColumn), value, Me.dt750_088.ChkLst_Altro06YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro06No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro06NoColumn), Me.dt750_088.ChkLst_Altro06NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro06NoColumn), value, Me.dt750_088.ChkLst_Altro06NoColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro07Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro07CodColumn), Me.dt750_088.ChkLst_Altro07CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro07CodColumn), value, Me.dt750_088.ChkLst_Altro07CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro07Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro07DexColumn), Me.dt750_088.ChkLst_Altro07DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro07DexColumn), value, Me.dt750_088.ChkLst_Altro07DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro07Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro07YesColumn), Me.dt750_088.ChkLst_Altro07YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro07YesColumn), value, Me.dt750_088.ChkLst_Altro07YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro07No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro07NoColumn), Me.dt750_088.ChkLst_Altro07NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro07NoColumn), value, Me.dt750_088.ChkLst_Altro07NoColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro08Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro08CodColumn), Me.dt750_088.ChkLst_Altro08CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro08CodColumn), value, Me.dt750_088.ChkLst_Altro08CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro08Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro08DexColumn), Me.dt750_088.ChkLst_Altro08DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro08DexColumn), value, Me.dt750_088.ChkLst_Altro08DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro08Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro08YesColumn), Me.dt750_088.ChkLst_Altro08YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro08YesColumn), value, Me.dt750_088.ChkLst_Altro08YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro08No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro08NoColumn), Me.dt750_088.ChkLst_Altro08NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro08NoColumn), value, Me.dt750_088.ChkLst_Altro08NoColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro09Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro09CodColumn), Me.dt750_088.ChkLst_Altro09CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro09CodColumn), value, Me.dt750_088.ChkLst_Altro09CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro09Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro09DexColumn), Me.dt750_088.ChkLst_Altro09DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro09DexColumn), value, Me.dt750_088.ChkLst_Altro09DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro09Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro09YesColumn), Me.dt750_088.ChkLst_Altro09YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro09YesColumn), value, Me.dt750_088.ChkLst_Altro09YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro09No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro09NoColumn), Me.dt750_088.ChkLst_Altro09NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro09NoColumn), value, Me.dt750_088.ChkLst_Altro09NoColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro10Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro10CodColumn), Me.dt750_088.ChkLst_Altro10CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro10CodColumn), value, Me.dt750_088.ChkLst_Altro10CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro10Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro10DexColumn), Me.dt750_088.ChkLst_Altro10DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro10DexColumn), value, Me.dt750_088.ChkLst_Altro10DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro10Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro10YesColumn), Me.dt750_088.ChkLst_Altro10YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro10YesColumn), value, Me.dt750_088.ChkLst_Altro10YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro10No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro10NoColumn), Me.dt750_088.ChkLst_Altro10NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro10NoColumn), value, Me.dt750_088.ChkLst_Altro10NoColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' This is the only validated property of this row type. The other setters accept any
        ''' value.
        ''' </summary>
        Public Property ProvConv() As Short
            Get
                ' The read goes through GetFieldShort rather than GetFieldString, because the
                ' column is numeric.
                Return MyBase.GetFieldShort(Me(Me.dt750_088.ProvConvColumn), Me.dt750_088.ProvConvColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This is a substring test on the decimal text, not a parse. 0 gives "0" and 1
                ' gives "1", both found. 10 gives "10", -1 gives "-1" and 2 gives "2", none found
                ' in "0|1". A Short's text never contains "|", so exactly 0 and 1 pass. Adding
                ' another allowed value means extending this string with care: "0|1|12" would also
                ' let 2 through.
                If Not (("0|1").Contains(value.ToString)) Then
                    ' A rejected value shows a modal message box naming the value, the column and
                    ' the table. No exception is raised, so the caller cannot tell from the call
                    ' itself that the assignment was refused.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ProvConv della tabella 750_088", value.ToString))
                    ' Leaving here skips SetField, so the row keeps bridator previous ProvConv
                    ' value unchanged.
                    Exit Property
                End If
                ' Only 0 or 1 reach this point.
                MyBase.SetField(Me(Me.dt750_088.ProvConvColumn), value, Me.dt750_088.ProvConvColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The change date is held as a string. No format or range is checked here, so whatever
        ''' text is assigned is written as it is.
        ''' </summary>
        Public Property DatVarConv() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarConvColumn), Me.dt750_088.DatVarConvColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.DatVarConvColumn), value, Me.dt750_088.DatVarConvColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The change time is a separate string from the date. The two are set independently, and
        ''' nothing here keeps them consistent with each other.
        ''' </summary>
        Public Property OraVarConv() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarConvColumn), Me.dt750_088.OraVarConvColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.OraVarConvColumn), value, Me.dt750_088.OraVarConvColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' This date is independent of DatVarConv and OraVarConv. No time column is paired with it
        ''' here, and it is not validated.
        ''' </summary>
        Public Property DatVarOmn() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarOmnColumn), Me.dt750_088.DatVarOmnColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.DatVarOmnColumn), value, Me.dt750_088.DatVarOmnColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
