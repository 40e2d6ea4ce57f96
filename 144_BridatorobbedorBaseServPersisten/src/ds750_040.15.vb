Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This is the only amount in the row typed Decimal and read through GetFieldDec. The other
        ''' amounts are Int64 and go through GetFieldlong, so a value such as 12.5 can be held here
        ''' but not in any of the Int64 amount properties.
        ''' </summary>
        Public Property IntAiuto() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_040.IntAiutoColumn), Me.dt750_040.IntAiutoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Decimal)
                Me.SetField(Me.Item(Me.dt750_040.IntAiutoColumn), Value, Me.dt750_040.IntAiutoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is read-only and only changes how the stored value is read, by handing the
        ''' caller's flag to GetFieldDec. Writes go through the parameterless IntAiuto, whose getter
        ''' always passes False, so IntAiuto() and IntAiuto(False) return the same value for the
        ''' same row.
        ''' </summary>
        Public ReadOnly Property IntAiuto(ByVal bolNegative As Boolean) As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_040.IntAiutoColumn), Me.dt750_040.IntAiutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This follows the same pairing as IntAiuto: the parameterless getter passes False, the
        ''' overload below passes the caller's flag, and only this form has a setter. Every Int64
        ''' amount down to AmmCompVerCOVID repeats this shape, so a change to how the flag is passed
        ''' has to be made in both members of each pair.
        ''' </summary>
        Public Property ImpAiutoSpet() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ImpAiutoSpetColumn), Me.dt750_040.ImpAiutoSpetColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.ImpAiutoSpetColumn), Value, Me.dt750_040.ImpAiutoSpetColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpAiutoSpet(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ImpAiutoSpetColumn), Me.dt750_040.ImpAiutoSpetColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is stored, not computed from ImpAiutoSpet in this row. Changing ImpAiutoSpet
        ''' leaves TotImpSpetUlt unchanged until it is set separately.
        ''' </summary>
        Public Property TotImpSpetUlt() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.TotImpSpetUltColumn), Me.dt750_040.TotImpSpetUltColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.TotImpSpetUltColumn), Value, Me.dt750_040.TotImpSpetUltColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpSpetUlt(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.TotImpSpetUltColumn), Me.dt750_040.TotImpSpetUltColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' String fields go through GetFieldString with no sign flag, so there is no overload. Any
        ''' handling of an empty or missing value is whatever GetFieldString does.
        ''' </summary>
        Public Property AssImpUnica() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.AssImpUnicaColumn), Me.dt750_040.AssImpUnicaColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.AssImpUnicaColumn), Value, Me.dt750_040.AssImpUnicaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ParIva1 to ParIva6 are six separate columns with no shared logic here. Each setter
        ''' writes only bridator own column, so clearing or replacing one leaves the other five as they
        ''' were.
        ''' </summary>
        Public Property ParIva1() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.ParIva1Column), Me.dt750_040.ParIva1Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.ParIva1Column), Value, Me.dt750_040.ParIva1Column.ColumnName)
            End Set
        End Property

        Public Property ParIva2() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.ParIva2Column), Me.dt750_040.ParIva2Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.ParIva2Column), Value, Me.dt750_040.ParIva2Column.ColumnName)
            End Set
        End Property

        Public Property ParIva3() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.ParIva3Column), Me.dt750_040.ParIva3Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.ParIva3Column), Value, Me.dt750_040.ParIva3Column.ColumnName)
            End Set
        End Property

        Public Property ParIva4() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.ParIva4Column), Me.dt750_040.ParIva4Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.ParIva4Column), Value, Me.dt750_040.ParIva4Column.ColumnName)
            End Set
        End Property

        Public Property ParIva5() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.ParIva5Column), Me.dt750_040.ParIva5Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.ParIva5Column), Value, Me.dt750_040.ParIva5Column.ColumnName)
            End Set
        End Property

        Public Property ParIva6() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.ParIva6Column), Me.dt750_040.ParIva6Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.ParIva6Column), Value, Me.dt750_040.ParIva6Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Counts are Int16 and read through GetFieldShort, which takes no sign flag. That is why
        ''' NumModIS202, NumModIS210, NumModIS211 and NumModIS231 have no bolNegative overload. The
        ''' setter only takes values from -32768 to 32767, so a count of 40000 cannot be passed in
        ''' as Int16.
        ''' </summary>
        Public Property NumModIS202() As System.Int16
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_040.NumModIS202Column), Me.dt750_040.NumModIS202Column.ColumnName)
            End Get
            Set(ByVal Value As System.Int16)
                Me.SetField(Me.Item(Me.dt750_040.NumModIS202Column), Value, Me.dt750_040.NumModIS202Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' AliCampione and CodAliCampione are distinct string columns, and nothing in this row
        ''' keeps them in step.
        ''' </summary>
        Public Property AliCampione() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.AliCampioneColumn), Me.dt750_040.AliCampioneColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.AliCampioneColumn), Value, Me.dt750_040.AliCampioneColumn.ColumnName)
            End Set
        End Property

        Public Property ImpCampione() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ImpCampioneColumn), Me.dt750_040.ImpCampioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.ImpCampioneColumn), Value, Me.dt750_040.ImpCampioneColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpCampione(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ImpCampioneColumn), Me.dt750_040.ImpCampioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpCampioneUlt() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ImpCampioneUltColumn), Me.dt750_040.ImpCampioneUltColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.ImpCampioneUltColumn), Value, Me.dt750_040.ImpCampioneUltColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpCampioneUlt(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ImpCampioneUltColumn), Me.dt750_040.ImpCampioneUltColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotAbbattimento() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.TotAbbattimentoColumn), Me.dt750_040.TotAbbattimentoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.TotAbbattimentoColumn), Value, Me.dt750_040.TotAbbattimentoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotAbbattimento(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.TotAbbattimentoColumn), Me.dt750_040.TotAbbattimentoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is stored, not derived here from ImpCampione, ImpCampioneUlt or
        ''' TotAbbattimento. Setting those fields does not update it.
        ''' </summary>
        Public Property TotImpCampione() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.TotImpCampioneColumn), Me.dt750_040.TotImpCampioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.TotImpCampioneColumn), Value, Me.dt750_040.TotImpCampioneColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpCampione(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.TotImpCampioneColumn), Me.dt750_040.TotImpCampioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumModIS210() As System.Int16
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_040.NumModIS210Column), Me.dt750_040.NumModIS210Column.ColumnName)
            End Get
            Set(ByVal Value As System.Int16)
                Me.SetField(Me.Item(Me.dt750_040.NumModIS210Column), Value, Me.dt750_040.NumModIS210Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Unlike the NumMod counts, this line count is Int64 and has a sign-flag overload. It
        ''' therefore follows the amount pattern, not the count pattern, and reads through
        ''' GetFieldlong.
        ''' </summary>
        Public Property NumRighi1UltIS210() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.NumRighi1UltIS210Column), Me.dt750_040.NumRighi1UltIS210Column.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.NumRighi1UltIS210Column), Value, Me.dt750_040.NumRighi1UltIS210Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This passes the caller's flag to GetFieldlong; the parameterless form above always
        ''' passes False.
        ''' </summary>
        Public ReadOnly Property NumRighi1UltIS210(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.NumRighi1UltIS210Column), Me.dt750_040.NumRighi1UltIS210Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumModIS211() As System.Int16
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_040.NumModIS211Column), Me.dt750_040.NumModIS211Column.ColumnName)
            End Get
            Set(ByVal Value As System.Int16)
                Me.SetField(Me.Item(Me.dt750_040.NumModIS211Column), Value, Me.dt750_040.NumModIS211Column.ColumnName)
            End Set
        End Property

        Public Property CodAliCampione() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.CodAliCampioneColumn), Me.dt750_040.CodAliCampioneColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.CodAliCampioneColumn), Value, Me.dt750_040.CodAliCampioneColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ProdEuroCampione and ProdFranchiCampione are stored independently, and no conversion
        ''' between them happens in this row. Each keeps whatever was last set on it.
        ''' </summary>
        Public Property ProdEuroCampione() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ProdEuroCampioneColumn), Me.dt750_040.ProdEuroCampioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.ProdEuroCampioneColumn), Value, Me.dt750_040.ProdEuroCampioneColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ProdEuroCampione(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ProdEuroCampioneColumn), Me.dt750_040.ProdEuroCampioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ProdFranchiCampione() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ProdFranchiCampioneColumn), Me.dt750_040.ProdFranchiCampioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.ProdFranchiCampioneColumn), Value, Me.dt750_040.ProdFranchiCampioneColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ProdFranchiCampione(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ProdFranchiCampioneColumn), Me.dt750_040.ProdFranchiCampioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CredResAnnoPrec, CredImpAllogSoc and CredRipAllogSoc are separate Int64 columns with no
        ''' link between them in this row. A value carried into one is not reflected in the others.
        ''' </summary>
        Public Property CredResAnnoPrec() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.CredResAnnoPrecColumn), Me.dt750_040.CredResAnnoPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.CredResAnnoPrecColumn), Value, Me.dt750_040.CredResAnnoPrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CredResAnnoPrec(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.CredResAnnoPrecColumn), Me.dt750_040.CredResAnnoPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CredImpAllogSoc() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.CredImpAllogSocColumn), Me.dt750_040.CredImpAllogSocColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.CredImpAllogSocColumn), Value, Me.dt750_040.CredImpAllogSocColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CredImpAllogSoc(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.CredImpAllogSocColumn), Me.dt750_040.CredImpAllogSocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CredRipAllogSoc() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.CredRipAllogSocColumn), Me.dt750_040.CredRipAllogSocColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.CredRipAllogSocColumn), Value, Me.dt750_040.CredRipAllogSocColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CredRipAllogSoc(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.CredRipAllogSocColumn), Me.dt750_040.CredRipAllogSocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumModIS231() As System.Int16
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_040.NumModIS231Column), Me.dt750_040.NumModIS231Column.ColumnName)
            End Get
            Set(ByVal Value As System.Int16)
                Me.SetField(Me.Item(Me.dt750_040.NumModIS231Column), Value, Me.dt750_040.NumModIS231Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the last Int64 amount with the paired getter and flag overload; NumModIS231 just
        ''' above is a count and has no overload.
        ''' </summary>
        Public Property AmmCompVerCOVID() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.AmmCompVerCOVIDColumn), Me.dt750_040.AmmCompVerCOVIDColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.AmmCompVerCOVIDColumn), Value, Me.dt750_040.AmmCompVerCOVIDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmCompVerCOVID(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.AmmCompVerCOVIDColumn), Me.dt750_040.AmmCompVerCOVIDColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
