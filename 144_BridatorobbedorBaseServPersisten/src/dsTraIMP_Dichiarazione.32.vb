Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_072Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each amount has up to two read paths under one name, and Visual Basic picks between them
        ''' by whether an argument is supplied. This form is ReadOnly, so writes always go through
        ''' the parameterless form. bolNegative is passed unchanged to GetFieldlong, which decides
        ''' how a negative stored value is returned.
        ''' </summary>
        Public ReadOnly Property SpeseRapp_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SpeseRapp_c1Column), dtIMP_072.SpeseRapp_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Amounts are Long: 64-bit whole numbers with no fractional part. Because Option Strict is
        ''' Off, an implicit conversion between a stored cell value and Long is checked only at run
        ''' time.
        ''' </summary>
        Public Property SpeseRapp_c2() As Long
            Get
                ' Where the flagged form passes bolNegative, this getter passes Nothing. If that
                ' parameter is Boolean, Visual Basic turns Nothing into False, so this read then
                ' equals SpeseRapp_c2(False).
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SpeseRapp_c2Column), dtIMP_072.SpeseRapp_c2Column.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                ' The cell and the column name both come from SpeseRapp_c2Column. When copying
                ' this pattern for a new field, change every column reference together, or the
                ' name passed along will not match the cell that is read or written.
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.SpeseRapp_c2Column), MyPropVal, dtIMP_072.SpeseRapp_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeseRapp_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SpeseRapp_c2Column), dtIMP_072.SpeseRapp_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The total is bridator own stored column. This class never computes it from the related
        ''' amounts, so code that changes the parts must also set SpeseTOT to keep them consistent.
        ''' </summary>
        Public Property SpeseTOT() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SpeseTOTColumn), dtIMP_072.SpeseTOTColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.SpeseTOTColumn), MyPropVal, dtIMP_072.SpeseTOTColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Flagged read of the stored total. It applies the same negative handling as the other
        ''' fields and does not recompute anything.
        ''' </summary>
        Public ReadOnly Property SpeseTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SpeseTOTColumn), dtIMP_072.SpeseTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpManutenzione() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SpManutenzioneColumn), dtIMP_072.SpManutenzioneColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.SpManutenzioneColumn), MyPropVal, dtIMP_072.SpManutenzioneColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpManutenzione(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SpManutenzioneColumn), dtIMP_072.SpManutenzioneColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Art105_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.Art105_c1Column), dtIMP_072.Art105_c1Column.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.Art105_c1Column), MyPropVal, dtIMP_072.Art105_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Art105_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.Art105_c1Column), dtIMP_072.Art105_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Art106_c2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.Art106_c2Column), dtIMP_072.Art106_c2Column.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.Art106_c2Column), MyPropVal, dtIMP_072.Art106_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Art106_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.Art106_c2Column), dtIMP_072.Art106_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AltriAccSval() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.AltriAccSvalColumn), dtIMP_072.AltriAccSvalColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.AltriAccSvalColumn), MyPropVal, dtIMP_072.AltriAccSvalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltriAccSval(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.AltriAccSvalColumn), dtIMP_072.AltriAccSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Like SpeseTOT, this total is stored, not derived here. Changing AltriAccSval, Art105_c1
        ''' or Art106_c2 leaves it unchanged.
        ''' </summary>
        Public Property AccSvalTOT() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.AccSvalTOTColumn), dtIMP_072.AccSvalTOTColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.AccSvalTOTColumn), MyPropVal, dtIMP_072.AccSvalTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AccSvalTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.AccSvalTOTColumn), dtIMP_072.AccSvalTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SinistriAltro() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SinistriAltroColumn), dtIMP_072.SinistriAltroColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.SinistriAltroColumn), MyPropVal, dtIMP_072.SinistriAltroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SinistriAltro(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SinistriAltroColumn), dtIMP_072.SinistriAltroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SinistriC3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SinistriC3Column), dtIMP_072.SinistriC3Column.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.SinistriC3Column), MyPropVal, dtIMP_072.SinistriC3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SinistriC3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SinistriC3Column), dtIMP_072.SinistriC3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Sinistri_c2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.Sinistri_c2Column), dtIMP_072.Sinistri_c2Column.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.Sinistri_c2Column), MyPropVal, dtIMP_072.Sinistri_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Sinistri_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.Sinistri_c2Column), dtIMP_072.Sinistri_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Stored total with no link to SinistriAltro, SinistriC3 or Sinistri_c2 in this class.
        ''' Whoever writes those fields also owns keeping this one consistent.
        ''' </summary>
        Public Property SinistriTOT() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SinistriTOTColumn), dtIMP_072.SinistriTOTColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.SinistriTOTColumn), MyPropVal, dtIMP_072.SinistriTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SinistriTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SinistriTOTColumn), dtIMP_072.SinistriTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpEccQuotaDed() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SpEccQuotaDedColumn), dtIMP_072.SpEccQuotaDedColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.SpEccQuotaDedColumn), MyPropVal, dtIMP_072.SpEccQuotaDedColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpEccQuotaDed(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.SpEccQuotaDedColumn), dtIMP_072.SpEccQuotaDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DiffCambiAum() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.DiffCambiAumColumn), dtIMP_072.DiffCambiAumColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.DiffCambiAumColumn), MyPropVal, dtIMP_072.DiffCambiAumColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiffCambiAum(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.DiffCambiAumColumn), dtIMP_072.DiffCambiAumColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property P_SedeMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.P_SedeManColumn), dtIMP_072.P_SedeManColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.P_SedeManColumn), MyPropVal, dtIMP_072.P_SedeManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property P_SedeMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.P_SedeManColumn), dtIMP_072.P_SedeManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property P_Rimanenza() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.P_RimanenzaColumn), dtIMP_072.P_RimanenzaColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.P_RimanenzaColumn), MyPropVal, dtIMP_072.P_RimanenzaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property P_Rimanenza(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.P_RimanenzaColumn), dtIMP_072.P_RimanenzaColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property P_Opere() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.P_OpereColumn), dtIMP_072.P_OpereColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.P_OpereColumn), MyPropVal, dtIMP_072.P_OpereColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property P_Opere(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.P_OpereColumn), dtIMP_072.P_OpereColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property P_Sede() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.P_SedeColumn), dtIMP_072.P_SedeColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.P_SedeColumn), MyPropVal, dtIMP_072.P_SedeColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property P_Sede(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.P_SedeColumn), dtIMP_072.P_SedeColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property VarDivAum() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDivAumColumn), dtIMP_072.VarDivAumColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDivAumColumn), MyPropVal, dtIMP_072.VarDivAumColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarDivAum(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDivAumColumn), dtIMP_072.VarDivAumColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property NoROLFiscAum() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.NoROLFiscAumColumn), dtIMP_072.NoROLFiscAumColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.NoROLFiscAumColumn), MyPropVal, dtIMP_072.NoROLFiscAumColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property NoROLFiscAum(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.NoROLFiscAumColumn), dtIMP_072.NoROLFiscAumColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property QuoLeaseBk_03() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.QuoLeaseBk_03Column), dtIMP_072.QuoLeaseBk_03Column.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.QuoLeaseBk_03Column), MyPropVal, dtIMP_072.QuoLeaseBk_03Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property QuoLeaseBk_03(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.QuoLeaseBk_03Column), dtIMP_072.QuoLeaseBk_03Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property QuoPlusvCess() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.QuoPlusvCessColumn), dtIMP_072.QuoPlusvCessColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.QuoPlusvCessColumn), MyPropVal, dtIMP_072.QuoPlusvCessColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property QuoPlusvCess(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.QuoPlusvCessColumn), dtIMP_072.QuoPlusvCessColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This amount has only the parameterless read/write form. A call such as AltriEsPrec(True)
        ''' resolves to no overload in this class.
        ''' </summary>
        Public Property AltriEsPrec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.AltriEsPrecColumn), dtIMP_072.AltriEsPrecColumn.ColumnName, Nothing)
            End Get
            Set(ByVal MyPropVal As Long)
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.AltriEsPrecColumn), MyPropVal, dtIMP_072.AltriEsPrecColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
