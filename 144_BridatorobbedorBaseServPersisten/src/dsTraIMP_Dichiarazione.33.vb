Imports System.ComponentModel


Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    

    
    Partial Public Class _IMP_072Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' This column can only be read through this class; there is no property that writes it,
        ''' and the read always needs an explicit bolNegative.
        ''' </summary>
        Public ReadOnly Property AltriEsPrec(ByVal bolNegative As Boolean) As Long
            Get
                ' Me(column) is the DataRow indexer, so it returns the current version of the
                ' cell. On a deleted or detached row it throws before GetFieldlong runs, and a
                ' null cell arrives as DBNull.Value.
                Return GetFieldlong(Me(Me.dtIMP_072.AltriEsPrecColumn), Me.dtIMP_072.AltriEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Long in Visual Basic is 64 bits. Amounts written here are not narrowed before they reach
        ''' SetField, so any limit on their size comes from the column or the helper.
        ''' </summary>
        Public Property SpeTrasfContab() As Long
            Get
                ' Column objects, not name strings, locate the cell, so a renamed column stays
                ' matched. The name is passed as well so the helper knows which column the value
                ' came from.
                Return GetFieldlong(Me(Me.dtIMP_072.SpeTrasfContabColumn), Me.dtIMP_072.SpeTrasfContabColumn.ColumnName, False)
            End Get
            Set
                ' The first argument is the row indexer expression, not a local. If SetField
                ' declares that parameter ByRef, Visual Basic copies the result back through
                ' Me(column) after the call, which is how the row cell receives the value.
                SetField(Me(Me.dtIMP_072.SpeTrasfContabColumn), value, Me.dtIMP_072.SpeTrasfContabColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The read-only overload differs from the property above only in letting the caller choose
        ''' bolNegative. The plain getter is the same read with bolNegative fixed to False, and
        ''' writes go only through the parameterless property.
        ''' </summary>
        Public ReadOnly Property SpeTrasfContab(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.SpeTrasfContabColumn), Me.dtIMP_072.SpeTrasfContabColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SpeTrasfArt95c4() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.SpeTrasfArt95c4Column), Me.dtIMP_072.SpeTrasfArt95c4Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.SpeTrasfArt95c4Column), value, Me.dtIMP_072.SpeTrasfArt95c4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SpeTrasfArt95c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.SpeTrasfArt95c4Column), Me.dtIMP_072.SpeTrasfArt95c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The flag is read through GetFieldShort and has no bolNegative overload, so none of the
        ''' sign options that apply to amounts reach it.
        ''' </summary>
        Public Property Aum_RidCoopFlag() As Short
            Get
                ' Short in Visual Basic is 16 bits, so the stored flag must fit in -32768 to 32767
                ' to be read through this accessor.
                Return GetFieldShort(Me(Me.dtIMP_072.Aum_RidCoopFlagColumn), Me.dtIMP_072.Aum_RidCoopFlagColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.Aum_RidCoopFlagColumn), value, Me.dtIMP_072.Aum_RidCoopFlagColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This amount is kept apart from Aum_RidCoopFlag. Setting one does not read or change the
        ''' other, so keeping the flag and the amount consistent is up to the caller.
        ''' </summary>
        Public Property Aum_RidSommaAlgCoop() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.Aum_RidSommaAlgCoopColumn), Me.dtIMP_072.Aum_RidSommaAlgCoopColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.Aum_RidSommaAlgCoopColumn), value, Me.dtIMP_072.Aum_RidSommaAlgCoopColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Aum_RidSommaAlgCoop(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.Aum_RidSommaAlgCoopColumn), Me.dtIMP_072.Aum_RidSommaAlgCoopColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SterilCoopAum() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.SterilCoopAumColumn), Me.dtIMP_072.SterilCoopAumColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.SterilCoopAumColumn), value, Me.dtIMP_072.SterilCoopAumColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SterilCoopAum(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.SterilCoopAumColumn), Me.dtIMP_072.SterilCoopAumColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DaAltAProspettoL() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.DaAltAProspettoLColumn), Me.dtIMP_072.DaAltAProspettoLColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.DaAltAProspettoLColumn), value, Me.dtIMP_072.DaAltAProspettoLColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DaAltAProspettoL(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.DaAltAProspettoLColumn), Me.dtIMP_072.DaAltAProspettoLColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Each numbered increase is held in two separate columns, a code here and bridator value in the
        ''' matching VarAumVal property. Setting one does not touch the other, so a caller that
        ''' clears or changes a code must also set bridator value.
        ''' </summary>
        Public Property VarAumCod01() As String
            Get
                ' Codes are read through GetFieldString rather than GetFieldlong, so they carry no
                ' sign option and keep their text form.
                Return GetFieldString(Me(Me.dtIMP_072.VarAumCod01Column), Me.dtIMP_072.VarAumCod01Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumCod01Column), value, Me.dtIMP_072.VarAumCod01Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The number in the name pairs this value with the code of the same number; VarAumVal01
        ''' belongs to VarAumCod01.
        ''' </summary>
        Public Property VarAumVal01() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal01Column), Me.dtIMP_072.VarAumVal01Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumVal01Column), value, Me.dtIMP_072.VarAumVal01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal01(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal01Column), Me.dtIMP_072.VarAumVal01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod03() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.VarAumCod03Column), Me.dtIMP_072.VarAumCod03Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumCod03Column), value, Me.dtIMP_072.VarAumCod03Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal03() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal03Column), Me.dtIMP_072.VarAumVal03Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumVal03Column), value, Me.dtIMP_072.VarAumVal03Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal03(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal03Column), Me.dtIMP_072.VarAumVal03Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod04() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.VarAumCod04Column), Me.dtIMP_072.VarAumCod04Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumCod04Column), value, Me.dtIMP_072.VarAumCod04Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal04() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal04Column), Me.dtIMP_072.VarAumVal04Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumVal04Column), value, Me.dtIMP_072.VarAumVal04Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal04(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal04Column), Me.dtIMP_072.VarAumVal04Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod05() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.VarAumCod05Column), Me.dtIMP_072.VarAumCod05Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumCod05Column), value, Me.dtIMP_072.VarAumCod05Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal05() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal05Column), Me.dtIMP_072.VarAumVal05Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumVal05Column), value, Me.dtIMP_072.VarAumVal05Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal05(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal05Column), Me.dtIMP_072.VarAumVal05Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod06() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.VarAumCod06Column), Me.dtIMP_072.VarAumCod06Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumCod06Column), value, Me.dtIMP_072.VarAumCod06Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal06() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal06Column), Me.dtIMP_072.VarAumVal06Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumVal06Column), value, Me.dtIMP_072.VarAumVal06Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal06(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal06Column), Me.dtIMP_072.VarAumVal06Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod07() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.VarAumCod07Column), Me.dtIMP_072.VarAumCod07Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumCod07Column), value, Me.dtIMP_072.VarAumCod07Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal07() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal07Column), Me.dtIMP_072.VarAumVal07Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumVal07Column), value, Me.dtIMP_072.VarAumVal07Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal07(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal07Column), Me.dtIMP_072.VarAumVal07Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod08() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.VarAumCod08Column), Me.dtIMP_072.VarAumCod08Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumCod08Column), value, Me.dtIMP_072.VarAumCod08Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal08() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal08Column), Me.dtIMP_072.VarAumVal08Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumVal08Column), value, Me.dtIMP_072.VarAumVal08Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal08(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal08Column), Me.dtIMP_072.VarAumVal08Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod10() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.VarAumCod10Column), Me.dtIMP_072.VarAumCod10Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumCod10Column), value, Me.dtIMP_072.VarAumCod10Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal10() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal10Column), Me.dtIMP_072.VarAumVal10Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumVal10Column), value, Me.dtIMP_072.VarAumVal10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal10Column), Me.dtIMP_072.VarAumVal10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod11() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.VarAumCod11Column), Me.dtIMP_072.VarAumCod11Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumCod11Column), value, Me.dtIMP_072.VarAumCod11Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal11() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal11Column), Me.dtIMP_072.VarAumVal11Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumVal11Column), value, Me.dtIMP_072.VarAumVal11Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal11(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal11Column), Me.dtIMP_072.VarAumVal11Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod12() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_072.VarAumCod12Column), Me.dtIMP_072.VarAumCod12Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumCod12Column), value, Me.dtIMP_072.VarAumCod12Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Reads of this value use the plain getter only, which passes False for bolNegative.
        ''' </summary>
        Public Property VarAumVal12() As Long
            Get
                Return GetFieldlong(Me(Me.dtIMP_072.VarAumVal12Column), Me.dtIMP_072.VarAumVal12Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dtIMP_072.VarAumVal12Column), value, Me.dtIMP_072.VarAumVal12Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
