Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_001Row
        Inherits DataRowBase

        Public Property CodiceAtti() As String
            Get
                ' Every getter names the same column twice, once as the indexer key and once for
                ' bridator name. When a property is added or copied, both must name the same column, or
                ' the value read and the name passed to GetFieldString will come from different
                ' columns. Reading through the DataColumn indexer returns the Current version, so
                ' on a row marked Deleted it throws DeletedRowInaccessibleException.
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodiceAttiColumn), Me.dtBIL_001.CodiceAttiColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The setter passes the cell expression, not the column, as bridator first argument. If
                ' SetField declares that parameter ByRef, Visual Basic writes the result back into
                ' the row's indexer only after SetField returns, so the row changes at that point
                ' and not before.
                Me.SetField(Me(Me.dtBIL_001.CodiceAttiColumn), Value, Me.dtBIL_001.CodiceAttiColumn.ColumnName)
            End Set
        End Property

        Public Property DescrAtt() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DescrAttColumn), Me.dtBIL_001.DescrAttColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.DescrAttColumn), Value, Me.dtBIL_001.DescrAttColumn.ColumnName)
            End Set
        End Property

        Public Property DenomCapo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DenomCapoColumn), Me.dtBIL_001.DenomCapoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.DenomCapoColumn), Value, Me.dtBIL_001.DenomCapoColumn.ColumnName)
            End Set
        End Property

        Public Property CodEst() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodEstColumn), Me.dtBIL_001.CodEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodEstColumn), Value, Me.dtBIL_001.CodEstColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Estero, SocLiquida, SocUnico and NonInviareMail are flags held as String, not Boolean.
        ''' Nothing in this property's own code limits the text a caller can store, so any rule on
        ''' allowed values lies outside it.
        ''' </summary>
        Public Property Estero() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.EsteroColumn), Me.dtBIL_001.EsteroColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.EsteroColumn), Value, Me.dtBIL_001.EsteroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is one of four Short properties, with Filler13, Filler14 and TipoAmm. These go
        ''' through GetFieldShort, while all the others go through GetFieldString. Changing a
        ''' property's declared type means switching the getter helper and the setter's argument
        ''' type together.
        ''' </summary>
        Public Property IndicazioneXBRL() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.IndicazioneXBRLColumn), Me.dtBIL_001.IndicazioneXBRLColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_001.IndicazioneXBRLColumn), Value, Me.dtBIL_001.IndicazioneXBRLColumn.ColumnName)
            End Set
        End Property

        Public Property SocLiquida() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SocLiquidaColumn), Me.dtBIL_001.SocLiquidaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.SocLiquidaColumn), Value, Me.dtBIL_001.SocLiquidaColumn.ColumnName)
            End Set
        End Property

        Public Property SocUnico() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SocUnicoColumn), Me.dtBIL_001.SocUnicoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.SocUnicoColumn), Value, Me.dtBIL_001.SocUnicoColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Filler02 to Filler12 are String, and Filler13 and Filler14 are Short. They follow the
        ''' same read and write pattern as the named fields, so each one depends on bridator matching
        ''' column existing on the table.
        ''' </summary>
        Public Property Filler02() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.Filler02Column), Me.dtBIL_001.Filler02Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler02Column), Value, Me.dtBIL_001.Filler02Column.ColumnName)
            End Set
        End Property

        Public Property Filler03() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.Filler03Column), Me.dtBIL_001.Filler03Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler03Column), Value, Me.dtBIL_001.Filler03Column.ColumnName)
            End Set
        End Property

        Public Property Filler04() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.Filler04Column), Me.dtBIL_001.Filler04Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler04Column), Value, Me.dtBIL_001.Filler04Column.ColumnName)
            End Set
        End Property

        Public Property Filler05() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.Filler05Column), Me.dtBIL_001.Filler05Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler05Column), Value, Me.dtBIL_001.Filler05Column.ColumnName)
            End Set
        End Property

        Public Property Filler06() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.Filler06Column), Me.dtBIL_001.Filler06Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler06Column), Value, Me.dtBIL_001.Filler06Column.ColumnName)
            End Set
        End Property

        Public Property Filler07() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.Filler07Column), Me.dtBIL_001.Filler07Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler07Column), Value, Me.dtBIL_001.Filler07Column.ColumnName)
            End Set
        End Property

        Public Property Filler08() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.Filler08Column), Me.dtBIL_001.Filler08Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler08Column), Value, Me.dtBIL_001.Filler08Column.ColumnName)
            End Set
        End Property

        Public Property Filler09() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.Filler09Column), Me.dtBIL_001.Filler09Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler09Column), Value, Me.dtBIL_001.Filler09Column.ColumnName)
            End Set
        End Property

        Public Property Filler10() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.Filler10Column), Me.dtBIL_001.Filler10Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler10Column), Value, Me.dtBIL_001.Filler10Column.ColumnName)
            End Set
        End Property

        Public Property Filler11() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.Filler11Column), Me.dtBIL_001.Filler11Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler11Column), Value, Me.dtBIL_001.Filler11Column.ColumnName)
            End Set
        End Property

        Public Property Filler12() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.Filler12Column), Me.dtBIL_001.Filler12Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.Filler12Column), Value, Me.dtBIL_001.Filler12Column.ColumnName)
            End Set
        End Property

        Public Property Filler13() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.Filler13Column), Me.dtBIL_001.Filler13Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_001.Filler13Column), Value, Me.dtBIL_001.Filler13Column.ColumnName)
            End Set
        End Property

        Public Property Filler14() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.Filler14Column), Me.dtBIL_001.Filler14Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_001.Filler14Column), Value, Me.dtBIL_001.Filler14Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' EMail and NonInviareMail are separate columns, and neither property reads the other.
        ''' Setting NonInviareMail leaves EMail as it was.
        ''' </summary>
        Public Property EMail() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.EMailColumn), Me.dtBIL_001.EMailColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.EMailColumn), Value, Me.dtBIL_001.EMailColumn.ColumnName)
            End Set
        End Property

        Public Property NonInviareMail() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NonInviareMailColumn), Me.dtBIL_001.NonInviareMailColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.NonInviareMailColumn), Value, Me.dtBIL_001.NonInviareMailColumn.ColumnName)
            End Set
        End Property

        Public Property TipoAmm() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.TipoAmmColumn), Me.dtBIL_001.TipoAmmColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_001.TipoAmmColumn), Value, Me.dtBIL_001.TipoAmmColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DatVarAmm and OraVarAmm are plain String properties. No Date conversion or format check
        ''' is done in these accessors, so whatever text is written is what is read back, and
        ''' callers must agree on bridator layout themselves.
        ''' </summary>
        Public Property DatVarAmm() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatVarAmmColumn), Me.dtBIL_001.DatVarAmmColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.DatVarAmmColumn), Value, Me.dtBIL_001.DatVarAmmColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarAmm() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.OraVarAmmColumn), Me.dtBIL_001.OraVarAmmColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.OraVarAmmColumn), Value, Me.dtBIL_001.OraVarAmmColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The surname, first name and registry code are kept in three separate columns here, and
        ''' the same holds for the liquidator and the chairman. Setting one of them leaves the other
        ''' two unchanged, so a change of person means writing all three.
        ''' </summary>
        Public Property CognAmm() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CognAmmColumn), Me.dtBIL_001.CognAmmColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognAmmColumn), Value, Me.dtBIL_001.CognAmmColumn.ColumnName)
            End Set
        End Property

        Public Property NomeAmm() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NomeAmmColumn), Me.dtBIL_001.NomeAmmColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.NomeAmmColumn), Value, Me.dtBIL_001.NomeAmmColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmm() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodAnaAmmColumn), Me.dtBIL_001.CodAnaAmmColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaAmmColumn), Value, Me.dtBIL_001.CodAnaAmmColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognLiq() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CognLiqColumn), Me.dtBIL_001.CognLiqColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognLiqColumn), Value, Me.dtBIL_001.CognLiqColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomeLiq() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NomeLiqColumn), Me.dtBIL_001.NomeLiqColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.NomeLiqColumn), Value, Me.dtBIL_001.NomeLiqColumn.ColumnName)
            End Set
        End Property
        Public Property CodAnaLiq() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodAnaLiqColumn), Me.dtBIL_001.CodAnaLiqColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaLiqColumn), Value, Me.dtBIL_001.CodAnaLiqColumn.ColumnName)
            End Set
        End Property
        Public Property CognPres() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CognPresColumn), Me.dtBIL_001.CognPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognPresColumn), Value, Me.dtBIL_001.CognPresColumn.ColumnName)
            End Set
        End Property
        Public Property NomePres() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NomePresColumn), Me.dtBIL_001.NomePresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.NomePresColumn), Value, Me.dtBIL_001.NomePresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' FirmaDocPDFPres sits beside the chairman's name fields, but nothing here ties it to
        ''' CognPres, NomePres or CodAnaPres. Changing any of those leaves this column unchanged.
        ''' </summary>
        Public Property FirmaDocPDFPres() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.FirmaDocPDFPresColumn), Me.dtBIL_001.FirmaDocPDFPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.FirmaDocPDFPresColumn), Value, Me.dtBIL_001.FirmaDocPDFPresColumn.ColumnName)
            End Set
        End Property
        Public Property CodAnaPres() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodAnaPresColumn), Me.dtBIL_001.CodAnaPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaPresColumn), Value, Me.dtBIL_001.CodAnaPresColumn.ColumnName)
            End Set
        End Property
        Public Property CognAmmiDel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CognAmmiDelColumn), Me.dtBIL_001.CognAmmiDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_001.CognAmmiDelColumn), Value, Me.dtBIL_001.CognAmmiDelColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
