Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' All string properties in this class follow one pattern. The getter passes the raw cell
        ''' value and the column name to GetFieldString. The setter passes the current cell value,
        ''' the new value and the column name to SetField. Any handling of DBNull or empty text is
        ''' therefore decided in the base class, not here.
        ''' </summary>
        Public Property MailRevisore() As String
            Get
                ' Me(column) reads the row's default version. On a row in the Deleted state,
                ' ADO.NET throws DeletedRowInaccessibleException instead of returning a value, so
                ' read deleted rows through an explicit DataRowVersion.Original.
                Return Me.GetFieldString(Me(Me.dtBIL_088.MailRevisoreColumn), Me.dtBIL_088.MailRevisoreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The setter reads the current cell value before it writes, so it fails in the
                ' same cases as the getter, for example on a deleted row. The column name travels
                ' as text beside the column, so renaming the column in the table definition
                ' changes what the base class receives.
                Me.SetField(Of String)(Me(Me.dtBIL_088.MailRevisoreColumn), value, Me.dtBIL_088.MailRevisoreColumn.ColumnName)
            End Set
        End Property

        Public Property MailVerbale() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.MailVerbaleColumn), Me.dtBIL_088.MailVerbaleColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.MailVerbaleColumn), value, Me.dtBIL_088.MailVerbaleColumn.ColumnName)
            End Set
        End Property

        Public Property MailVerbAppr() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.MailVerbApprColumn), Me.dtBIL_088.MailVerbApprColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.MailVerbApprColumn), value, Me.dtBIL_088.MailVerbApprColumn.ColumnName)
            End Set
        End Property

        Public Property MailVerbCdA() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.MailVerbCdAColumn), Me.dtBIL_088.MailVerbCdAColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.MailVerbCdAColumn), value, Me.dtBIL_088.MailVerbCdAColumn.ColumnName)
            End Set
        End Property

        Public Property MailVerbNomi() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.MailVerbNomiColumn), Me.dtBIL_088.MailVerbNomiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.MailVerbNomiColumn), value, Me.dtBIL_088.MailVerbNomiColumn.ColumnName)
            End Set
        End Property

        Public Property MailVerbDese() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.MailVerbDeseColumn), Me.dtBIL_088.MailVerbDeseColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.MailVerbDeseColumn), value, Me.dtBIL_088.MailVerbDeseColumn.ColumnName)
            End Set
        End Property

        Public Property MailNotaDepo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.MailNotaDepoColumn), Me.dtBIL_088.MailNotaDepoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.MailNotaDepoColumn), value, Me.dtBIL_088.MailNotaDepoColumn.ColumnName)
            End Set
        End Property

        Public Property MailIstanzaXBRL() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.MailIstanzaXBRLColumn), Me.dtBIL_088.MailIstanzaXBRLColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.MailIstanzaXBRLColumn), value, Me.dtBIL_088.MailIstanzaXBRLColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataAnaBil() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.MailInviataAnaBilColumn), Me.dtBIL_088.MailInviataAnaBilColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.MailInviataAnaBilColumn), value, Me.dtBIL_088.MailInviataAnaBilColumn.ColumnName)
            End Set
        End Property

        Public Property TrasTracont() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.TrasTracontColumn), Me.dtBIL_088.TrasTracontColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.TrasTracontColumn), value, Me.dtBIL_088.TrasTracontColumn.ColumnName)
            End Set
        End Property

        Public Property CoopMutuaPrev() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.CoopMutuaPrevColumn), Me.dtBIL_088.CoopMutuaPrevColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.CoopMutuaPrevColumn), value, Me.dtBIL_088.CoopMutuaPrevColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The four Short properties (Filler19, CalcBilRicla, CalcRendiconto and UltPagBil) hold
        ''' values from -32768 to 32767. A caller that converts a wider integer fails before the
        ''' setter is reached. For example, an Integer page count of 40000 throws an
        ''' OverflowException under Visual Basic's default overflow checking.
        ''' </summary>
        Public Property Filler19() As Short
            Get
                ' Numeric reads use GetFieldShort rather than GetFieldString. If the column is
                ' retyped, the cell type and this property type must be changed together.
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Filler19Column), Me.dtBIL_088.Filler19Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dtBIL_088.Filler19Column), value, Me.dtBIL_088.Filler19Column.ColumnName)
            End Set
        End Property

        Public Property CalcBilRicla() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.CalcBilRiclaColumn), Me.dtBIL_088.CalcBilRiclaColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dtBIL_088.CalcBilRiclaColumn), value, Me.dtBIL_088.CalcBilRiclaColumn.ColumnName)
            End Set
        End Property

        Public Property RiclaFinanziario() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RiclaFinanziarioColumn), Me.dtBIL_088.RiclaFinanziarioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.RiclaFinanziarioColumn), value, Me.dtBIL_088.RiclaFinanziarioColumn.ColumnName)
            End Set
        End Property

        Public Property CalcRendiconto() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.CalcRendicontoColumn), Me.dtBIL_088.CalcRendicontoColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dtBIL_088.CalcRendicontoColumn), value, Me.dtBIL_088.CalcRendicontoColumn.ColumnName)
            End Set
        End Property

        Public Property Ricalcolo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RicalcoloColumn), Me.dtBIL_088.RicalcoloColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.RicalcoloColumn), value, Me.dtBIL_088.RicalcoloColumn.ColumnName)
            End Set
        End Property

        Public Property AggNotaInt() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.AggNotaIntColumn), Me.dtBIL_088.AggNotaIntColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.AggNotaIntColumn), value, Me.dtBIL_088.AggNotaIntColumn.ColumnName)
            End Set
        End Property

        Public Property UltPagBil() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.UltPagBilColumn), Me.dtBIL_088.UltPagBilColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dtBIL_088.UltPagBilColumn), value, Me.dtBIL_088.UltPagBilColumn.ColumnName)
            End Set
        End Property

        Public Property TrasfSoci() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.TrasfSociColumn), Me.dtBIL_088.TrasfSociColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.TrasfSociColumn), value, Me.dtBIL_088.TrasfSociColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TrasTracont_Ric is bridator own column, distinct from TrasTracont. Each setter writes only
        ''' the column it names, so both must be set where both are meant to change.
        ''' </summary>
        Public Property TrasTracont_Ric() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.TrasTracont_RicColumn), Me.dtBIL_088.TrasTracont_RicColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.TrasTracont_RicColumn), value, Me.dtBIL_088.TrasTracont_RicColumn.ColumnName)
            End Set
        End Property

        Public Property NumPraticaCon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.NumPraticaConColumn), Me.dtBIL_088.NumPraticaConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.NumPraticaConColumn), value, Me.dtBIL_088.NumPraticaConColumn.ColumnName)
            End Set
        End Property

        Public Property ArcPraticaCon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.ArcPraticaConColumn), Me.dtBIL_088.ArcPraticaConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.ArcPraticaConColumn), value, Me.dtBIL_088.ArcPraticaConColumn.ColumnName)
            End Set
        End Property

        Public Property CompilaS3Con() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.CompilaS3ConColumn), Me.dtBIL_088.CompilaS3ConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.CompilaS3ConColumn), value, Me.dtBIL_088.CompilaS3ConColumn.ColumnName)
            End Set
        End Property

        Public Property ConfermaSociCon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.ConfermaSociConColumn), Me.dtBIL_088.ConfermaSociConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.ConfermaSociConColumn), value, Me.dtBIL_088.ConfermaSociConColumn.ColumnName)
            End Set
        End Property

        Public Property CompilaModSCon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.CompilaModSConColumn), Me.dtBIL_088.CompilaModSConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.CompilaModSConColumn), value, Me.dtBIL_088.CompilaModSConColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Date, time and operator fields are plain strings, with no parsing or validation in this
        ''' class. Sorting or comparing them is textual, and any format rule lies with the caller.
        ''' </summary>
        Public Property Var_DataCon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Var_DataConColumn), Me.dtBIL_088.Var_DataConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.Var_DataConColumn), value, Me.dtBIL_088.Var_DataConColumn.ColumnName)
            End Set
        End Property

        Public Property Var_OraCon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Var_OraConColumn), Me.dtBIL_088.Var_OraConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.Var_OraConColumn), value, Me.dtBIL_088.Var_OraConColumn.ColumnName)
            End Set
        End Property

        Public Property Var_SiglaOpCon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Var_SiglaOpConColumn), Me.dtBIL_088.Var_SiglaOpConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.Var_SiglaOpConColumn), value, Me.dtBIL_088.Var_SiglaOpConColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The CCIAA date, time and operator are separate columns from the Var_DataCon, Var_OraCon
        ''' and Var_SiglaOpCon group above. Each setter names only bridator own column, so filling one
        ''' group leaves the other unchanged.
        ''' </summary>
        Public Property Var_DataCCIAACon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Var_DataCCIAAConColumn), Me.dtBIL_088.Var_DataCCIAAConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.Var_DataCCIAAConColumn), value, Me.dtBIL_088.Var_DataCCIAAConColumn.ColumnName)
            End Set
        End Property

        Public Property Var_OraCCIAACon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Var_OraCCIAAConColumn), Me.dtBIL_088.Var_OraCCIAAConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.Var_OraCCIAAConColumn), value, Me.dtBIL_088.Var_OraCCIAAConColumn.ColumnName)
            End Set
        End Property

        Public Property Var_SiglaOpCCIAACon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Var_SiglaOpCCIAAConColumn), Me.dtBIL_088.Var_SiglaOpCCIAAConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.Var_SiglaOpCCIAAConColumn), value, Me.dtBIL_088.Var_SiglaOpCCIAAConColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The document-generation fields are strings, not Booleans, and nothing here maps them to
        ''' True or False. A status check has to compare the exact stored text.
        ''' </summary>
        Public Property LavDocWordFinitoCon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.LavDocWordFinitoConColumn), Me.dtBIL_088.LavDocWordFinitoConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.LavDocWordFinitoConColumn), value, Me.dtBIL_088.LavDocWordFinitoConColumn.ColumnName)
            End Set
        End Property

        Public Property BilancioWGenCon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.BilancioWGenConColumn), Me.dtBIL_088.BilancioWGenConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.BilancioWGenConColumn), value, Me.dtBIL_088.BilancioWGenConColumn.ColumnName)
            End Set
        End Property

        Public Property NotaInteWGenCon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.NotaInteWGenConColumn), Me.dtBIL_088.NotaInteWGenConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.NotaInteWGenConColumn), value, Me.dtBIL_088.NotaInteWGenConColumn.ColumnName)
            End Set
        End Property

        Public Property RelaGestWGenCon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RelaGestWGenConColumn), Me.dtBIL_088.RelaGestWGenConColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_088.RelaGestWGenConColumn), value, Me.dtBIL_088.RelaGestWGenConColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
