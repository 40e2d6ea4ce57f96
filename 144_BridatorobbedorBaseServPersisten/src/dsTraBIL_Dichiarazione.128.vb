Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _BIL_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' ErroC_B25 is typed String, while the error fields ErroC_B27, Erro_B27 and Erro_NA5
        ''' are Short. Code that tests these values must use the matching type for each one.
        ''' </summary>
        Public Property ErroC_B25 As String
            Get
                ' The read goes through the base helper instead of casting Me(column)
                ' directly. How a DBNull cell comes back is therefore decided in DataRowBase,
                ' not here. The column name is passed to that helper alongside the cell value.
                Return MyBase.GetFieldString(Me(dtBIL_088.ErroC_B25Column), dtBIL_088.ErroC_B25Column.ColumnName)
            End Get

            Set(ByVal value As String)
                ' The write also goes through the base helper, so the handling of Nothing is
                ' left to DataRowBase. Each setter writes only bridator own column and never
                ' touches a related one.
                MyBase.SetField(Me(dtBIL_088.ErroC_B25Column), value, dtBIL_088.ErroC_B25Column.ColumnName)
            End Set
        End Property

        Public Property BilancioMic As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.BilancioMicColumn), dtBIL_088.BilancioMicColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.BilancioMicColumn), value, dtBIL_088.BilancioMicColumn.ColumnName)
            End Set
        End Property

        Public Property GeneraSitContabile As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.GeneraSitContabileColumn), dtBIL_088.GeneraSitContabileColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.GeneraSitContabileColumn), value, dtBIL_088.GeneraSitContabileColumn.ColumnName)
            End Set
        End Property

        Public Property RipCEE As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.RipCEEColumn), dtBIL_088.RipCEEColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.RipCEEColumn), value, dtBIL_088.RipCEEColumn.ColumnName)
            End Set
        End Property

        Public Property RipCons As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.RipConsColumn), dtBIL_088.RipConsColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.RipConsColumn), value, dtBIL_088.RipConsColumn.ColumnName)
            End Set
        End Property

        Public Property CodiceProfiloCons As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.CodiceProfiloConsColumn), dtBIL_088.CodiceProfiloConsColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.CodiceProfiloConsColumn), value, dtBIL_088.CodiceProfiloConsColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a Short column, so only values from -32768 to 32767 fit. A caller holding an
        ''' Integer must narrow it first. For example, CShort(40000) throws OverflowException
        ''' before SetField is reached.
        ''' </summary>
        Public Property ScaricaRend As Short
            Get
                Return MyBase.GetFieldShort(Me(dtBIL_088.ScaricaRendColumn), dtBIL_088.ScaricaRendColumn.ColumnName)
            End Get

            Set(ByVal value As Short)
                MyBase.SetField(Me(dtBIL_088.ScaricaRendColumn), value, dtBIL_088.ScaricaRendColumn.ColumnName)
            End Set
        End Property

        Public Property VisualizzaProCEE As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.VisualizzaProCEEColumn), dtBIL_088.VisualizzaProCEEColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.VisualizzaProCEEColumn), value, dtBIL_088.VisualizzaProCEEColumn.ColumnName)
            End Set
        End Property

        Public Property Comp_B26 As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.Comp_B26Column), dtBIL_088.Comp_B26Column.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.Comp_B26Column), value, dtBIL_088.Comp_B26Column.ColumnName)
            End Set
        End Property

        Public Property CompC_B26 As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.CompC_B26Column), dtBIL_088.CompC_B26Column.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.CompC_B26Column), value, dtBIL_088.CompC_B26Column.ColumnName)
            End Set
        End Property

        Public Property VerbSindWGen As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.VerbSindWGenColumn), dtBIL_088.VerbSindWGenColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.VerbSindWGenColumn), value, dtBIL_088.VerbSindWGenColumn.ColumnName)
            End Set
        End Property

        Public Property MailVerbSind As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.MailVerbSindColumn), dtBIL_088.MailVerbSindColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.MailVerbSindColumn), value, dtBIL_088.MailVerbSindColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDoc19 As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.TipoDoc19Column), dtBIL_088.TipoDoc19Column.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.TipoDoc19Column), value, dtBIL_088.TipoDoc19Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The date, time and operator stamps are plain strings, so no parsing or validation
        ''' happens in this row. The stored format is whatever the writer supplies. Comparing
        ''' two stamps compares text, so "9" sorts after "10".
        ''' </summary>
        Public Property Var_DataAll As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.Var_DataAllColumn), dtBIL_088.Var_DataAllColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.Var_DataAllColumn), value, dtBIL_088.Var_DataAllColumn.ColumnName)
            End Set
        End Property

        Public Property Var_OraAll As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.Var_OraAllColumn), dtBIL_088.Var_OraAllColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.Var_OraAllColumn), value, dtBIL_088.Var_OraAllColumn.ColumnName)
            End Set
        End Property

        Public Property Var_SiglaOpAll As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.Var_SiglaOpAllColumn), dtBIL_088.Var_SiglaOpAllColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.Var_SiglaOpAllColumn), value, dtBIL_088.Var_SiglaOpAllColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The _C columns sit beside Var_DataAll, Var_OraAll and Var_SiglaOpAll but are
        ''' separate fields. Setting one group leaves the other unchanged, so updating both is
        ''' up to the caller.
        ''' </summary>
        Public Property Var_DataAll_C As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.Var_DataAll_CColumn), dtBIL_088.Var_DataAll_CColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.Var_DataAll_CColumn), value, dtBIL_088.Var_DataAll_CColumn.ColumnName)
            End Set
        End Property

        Public Property Var_OraAll_C As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.Var_OraAll_CColumn), dtBIL_088.Var_OraAll_CColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.Var_OraAll_CColumn), value, dtBIL_088.Var_OraAll_CColumn.ColumnName)
            End Set
        End Property

        Public Property Var_SiglaOpAll_C As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.Var_SiglaOpAll_CColumn), dtBIL_088.Var_SiglaOpAll_CColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.Var_SiglaOpAll_CColumn), value, dtBIL_088.Var_SiglaOpAll_CColumn.ColumnName)
            End Set
        End Property

        Public Property AssProfEseguita As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.AssProfEseguitaColumn), dtBIL_088.AssProfEseguitaColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.AssProfEseguitaColumn), value, dtBIL_088.AssProfEseguitaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Rich_NA5 and Comp_NA5 are strings, but Erro_NA5 is Short. They are three independent
        ''' columns, and nothing here keeps them in step when one of them changes.
        ''' </summary>
        Public Property Rich_NA5 As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.Rich_NA5Column), dtBIL_088.Rich_NA5Column.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.Rich_NA5Column), value, dtBIL_088.Rich_NA5Column.ColumnName)
            End Set
        End Property

        Public Property Comp_NA5 As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.Comp_NA5Column), dtBIL_088.Comp_NA5Column.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.Comp_NA5Column), value, dtBIL_088.Comp_NA5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Short error field. The range note on ScaricaRend applies, and an out-of-range value
        ''' fails in the caller's conversion rather than being clipped.
        ''' </summary>
        Public Property Erro_NA5 As Short
            Get
                Return MyBase.GetFieldShort(Me(dtBIL_088.Erro_NA5Column), dtBIL_088.Erro_NA5Column.ColumnName)
            End Get

            Set(ByVal value As Short)
                MyBase.SetField(Me(dtBIL_088.Erro_NA5Column), value, dtBIL_088.Erro_NA5Column.ColumnName)
            End Set
        End Property

        Public Property CreazioneTEBENI As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.CreazioneTEBENIColumn), dtBIL_088.CreazioneTEBENIColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.CreazioneTEBENIColumn), value, dtBIL_088.CreazioneTEBENIColumn.ColumnName)
            End Set
        End Property

        Public Property XBRLUtPerdZero As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.XBRLUtPerdZeroColumn), dtBIL_088.XBRLUtPerdZeroColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.XBRLUtPerdZeroColumn), value, dtBIL_088.XBRLUtPerdZeroColumn.ColumnName)
            End Set
        End Property

        Public Property ExpCrisiImp As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.ExpCrisiImpColumn), dtBIL_088.ExpCrisiImpColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.ExpCrisiImpColumn), value, dtBIL_088.ExpCrisiImpColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' RichC_B27, CompC_B27 and ErroC_B27 form one group of columns, and Rich_B27, Comp_B27
        ''' and Erro_B27 form a second group. Writing to one group never changes the other.
        ''' </summary>
        Public Property RichC_B27 As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.RichC_B27Column), dtBIL_088.RichC_B27Column.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.RichC_B27Column), value, dtBIL_088.RichC_B27Column.ColumnName)
            End Set
        End Property

        Public Property CompC_B27 As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.CompC_B27Column), dtBIL_088.CompC_B27Column.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.CompC_B27Column), value, dtBIL_088.CompC_B27Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a Short field, like Erro_B27, yet bridator counterpart ErroC_B25 is a String.
        ''' Keep that difference in mind when copying values between the B25 and B27 fields.
        ''' </summary>
        Public Property ErroC_B27 As Short
            Get
                Return MyBase.GetFieldShort(Me(dtBIL_088.ErroC_B27Column), dtBIL_088.ErroC_B27Column.ColumnName)
            End Get

            Set(ByVal value As Short)
                MyBase.SetField(Me(dtBIL_088.ErroC_B27Column), value, dtBIL_088.ErroC_B27Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the second group of B27 fields. It is kept apart from the C-prefixed group,
        ''' so a caller that needs both must set both.
        ''' </summary>
        Public Property Rich_B27 As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.Rich_B27Column), dtBIL_088.Rich_B27Column.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.Rich_B27Column), value, dtBIL_088.Rich_B27Column.ColumnName)
            End Set
        End Property

        Public Property Comp_B27 As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.Comp_B27Column), dtBIL_088.Comp_B27Column.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.Comp_B27Column), value, dtBIL_088.Comp_B27Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a Short field. Assigning it does not clear or set Rich_B27 or Comp_B27.
        ''' </summary>
        Public Property Erro_B27 As Short
            Get
                Return MyBase.GetFieldShort(Me(dtBIL_088.Erro_B27Column), dtBIL_088.Erro_B27Column.ColumnName)
            End Get

            Set(ByVal value As Short)
                MyBase.SetField(Me(dtBIL_088.Erro_B27Column), value, dtBIL_088.Erro_B27Column.ColumnName)
            End Set
        End Property

        Public Property RendFinWGenCon As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.RendFinWGenConColumn), dtBIL_088.RendFinWGenConColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.RendFinWGenConColumn), value, dtBIL_088.RendFinWGenConColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a Short column with the same -32768 to 32767 limit as ScaricaRend.
        ''' </summary>
        Public Property BilConsMan As Short
            Get
                Return MyBase.GetFieldShort(Me(dtBIL_088.BilConsManColumn), dtBIL_088.BilConsManColumn.ColumnName)
            End Get

            Set(ByVal value As Short)
                MyBase.SetField(Me(dtBIL_088.BilConsManColumn), value, dtBIL_088.BilConsManColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The date is stored as a string with no format check here. It is written
        ''' independently of BilConsMan, so changing one does not update the other.
        ''' </summary>
        Public Property Var_DataBilMan As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_088.Var_DataBilManColumn), dtBIL_088.Var_DataBilManColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                MyBase.SetField(Me(dtBIL_088.Var_DataBilManColumn), value, dtBIL_088.Var_DataBilManColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
