Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_011
    Inherits DataSetBase

    Partial Public Class _750_011Row
        Inherits DataRowBase

#Region " Proprieta' "

        ''' <summary>
        ''' Proprieta' CalcN6ReddPerdBis
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property CalcN6ReddPerdBis() As Short
            Get
                Return GetFieldShort(MyBase.Item(Me.dt750_011.CalcN6ReddPerdBisColumn), Me.dt750_011.CalcN6ReddPerdBisColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Any Short is accepted here with no range check, unlike Stampa.
                SetField(MyBase.Item(Me.dt750_011.CalcN6ReddPerdBisColumn), value, Me.dt750_011.CalcN6ReddPerdBisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' Stampa
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        Public Property Stampa() As Short
            Get
                ' The getter does not repeat the 0/1 check. A value put into the column by any
                ' route other than this setter is returned as it stands.
                Return GetFieldShort(MyBase.Item(Me.dt750_011.StampaColumn), Me.dt750_011.StampaColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The test is a substring match on the text form, not a list lookup. A Short
                ' prints only as digits with an optional minus sign, so only "0" and "1" can be
                ' found in "0|1". For example, 10 gives "10" and -1 gives "-1", and neither occurs
                ' in it.
                If "0|1".Contains(value.ToString) = False Then
                    ' A rejected value raises no exception. The setter shows a modal message and
                    ' returns, leaving the column with the value it already held. The caller
                    ' cannot tell from the call that the write was skipped.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Stampa della tabella 750_011", value.ToString))
                Else
                    ' The write happens only on the accepted branch, so this is the one path by
                    ' which this property stores a print flag.
                    SetField(MyBase.Item(Me.dt750_011.StampaColumn), value, Me.dt750_011.StampaColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' DedAceTraspCons
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        ''' <overloads>Viste di accesso al campo
        ''' 	<list type="bullet">
        ''' 		<item><b>DedAceTraspCons</b> - Vista <b>DedAceTraspCons<i>()</i></b> in forma positiva</item>
        ''' 		<item><b>DedAceTraspCons</b> - Vista <b>DedAceTraspCons<i>(Boolean)</i></b> personalizzabile sul segno</item>
        ''' 	</list>
        ''' </overloads>  
        Public Property DedAceTraspCons() As Long
            Get
                ' This overload passes no sign flag, so the amount comes back in the default
                ' positive form named in the overloads list.
                Return GetFieldlong(MyBase.Item(Me.dt750_011.DedAceTraspConsColumn), Me.dt750_011.DedAceTraspConsColumn.ColumnName)
            End Get
            Set(ByVal value As Long)
                SetField(MyBase.Item(Me.dt750_011.DedAceTraspConsColumn), value, Me.dt750_011.DedAceTraspConsColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is a read-only view of the same column as the parameterless property. It has no
        ''' setter, so writes always go through DedAceTraspCons(). The Boolean is passed to
        ''' GetFieldlong with the stored cell value to select the sign of the returned amount.
        ''' </summary>
        Public ReadOnly Property DedAceTraspCons(ByVal bolNegative As Boolean) As Long
            Get
                ' The result depends on both the stored value and bolNegative. For example, a
                ' caller needing the reversed sign passes True rather than negating the result
                ' itself.
                Return GetFieldlong(MyBase.Item(Me.dt750_011.DedAceTraspConsColumn), Me.dt750_011.DedAceTraspConsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Proprieta' S411
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        ''' <overloads>Viste di accesso al campo
        ''' 	<list type="bullet">
        ''' 		<item><b>S411</b> - Vista <b>S411<i>()</i></b> in forma positiva</item>
        ''' 		<item><b>S411</b> - Vista <b>S411<i>(Boolean)</i></b> personalizzabile sul segno</item>
        ''' 	</list>
        ''' </overloads>  
        Public Property S411() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.S411Column), Me.dt750_011.S411Column.ColumnName)
            End Get
            Set(ByVal value As Long)
                SetField(MyBase.Item(Me.dt750_011.S411Column), value, Me.dt750_011.S411Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is the same sign-selectable read as DedAceTraspCons(Boolean), applied to S411. It
        ''' is read-only, so S411 is written only through the parameterless property.
        ''' </summary>
        Public ReadOnly Property S411(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.S411Column), Me.dt750_011.S411Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Proprieta' TotReddZES
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        ''' <overloads>Viste di accesso al campo
        ''' 	<list type="bullet">
        ''' 		<item><b>TotReddZES</b> - Vista <b>TotReddZES<i>()</i></b> in forma positiva</item>
        ''' 		<item><b>TotReddZES</b> - Vista <b>TotReddZES<i>(Boolean)</i></b> personalizzabile sul segno</item>
        ''' 	</list>
        ''' </overloads>  
        Public Property TotReddZES() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.TotReddZESColumn), Me.dt750_011.TotReddZESColumn.ColumnName)
            End Get
            Set(ByVal value As Long)
                SetField(MyBase.Item(Me.dt750_011.TotReddZESColumn), value, Me.dt750_011.TotReddZESColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is the sign-selectable read of TotReddZES. It has no setter, and the stored amount
        ''' is always written through TotReddZES().
        ''' </summary>
        Public ReadOnly Property TotReddZES(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.TotReddZESColumn), Me.dt750_011.TotReddZESColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Proprieta' CalcTassSep
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property CalcTassSep() As Short
            Get
                Return GetFieldShort(MyBase.Item(Me.dt750_011.CalcTassSepColumn), Me.dt750_011.CalcTassSepColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Any Short is accepted here with no range check, unlike Stampa.
                SetField(MyBase.Item(Me.dt750_011.CalcTassSepColumn), value, Me.dt750_011.CalcTassSepColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' CalcTassSepAcc
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property CalcTassSepAcc() As Short
            Get
                Return GetFieldShort(MyBase.Item(Me.dt750_011.CalcTassSepAccColumn), Me.dt750_011.CalcTassSepAccColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Any Short is accepted here with no range check, unlike Stampa.
                SetField(MyBase.Item(Me.dt750_011.CalcTassSepAccColumn), value, Me.dt750_011.CalcTassSepAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' DatVarCes
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property DatVarCes() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dt750_011.DatVarCesColumn), Me.dt750_011.DatVarCesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The text is passed to SetField as given, with no length or format check in this
                ' accessor.
                SetField(MyBase.Item(Me.dt750_011.DatVarCesColumn), value, Me.dt750_011.DatVarCesColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' AttrManQuoSocio
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property AttrManQuoSocio() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dt750_011.AttrManQuoSocioColumn), Me.dt750_011.AttrManQuoSocioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The text is passed to SetField as given, with no length or format check in this
                ' accessor.
                SetField(MyBase.Item(Me.dt750_011.AttrManQuoSocioColumn), value, Me.dt750_011.AttrManQuoSocioColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' N17c40
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        ''' <overloads>Viste di accesso al campo
        ''' 	<list type="bullet">
        ''' 		<item><b>N17c40</b> - Vista <b>N17c40<i>()</i></b> in forma positiva</item>
        ''' 		<item><b>N17c40</b> - Vista <b>N17c40<i>(Boolean)</i></b> personalizzabile sul segno</item>
        ''' 	</list>
        ''' </overloads>  
        Public Property N17c40() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.N17c40Column), Me.dt750_011.N17c40Column.ColumnName)
            End Get
            Set(ByVal value As Long)
                SetField(MyBase.Item(Me.dt750_011.N17c40Column), value, Me.dt750_011.N17c40Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is the sign-selectable read of N17c40. It is read-only and shares the column with
        ''' the Long property above.
        ''' </summary>
        Public ReadOnly Property N17c40(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.N17c40Column), Me.dt750_011.N17c40Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Proprieta' N17c41
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        ''' <overloads>Viste di accesso al campo
        ''' 	<list type="bullet">
        ''' 		<item><b>N17c41</b> - Vista <b>N17c41<i>()</i></b> in forma positiva</item>
        ''' 		<item><b>N17c41</b> - Vista <b>N17c41<i>(Boolean)</i></b> personalizzabile sul segno</item>
        ''' 	</list>
        ''' </overloads>  
        Public Property N17c41() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.N17c41Column), Me.dt750_011.N17c41Column.ColumnName)
            End Get
            Set(ByVal value As Long)
                SetField(MyBase.Item(Me.dt750_011.N17c41Column), value, Me.dt750_011.N17c41Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is the sign-selectable read of N17c41. It is read-only and shares the column with
        ''' the Long property above.
        ''' </summary>
        Public ReadOnly Property N17c41(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.N17c41Column), Me.dt750_011.N17c41Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Proprieta' N17c42
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>
        ''' <overloads>Viste di accesso al campo
        ''' 	<list type="bullet">
        ''' 		<item><b>N17c42</b> - Vista <b>N17c42<i>()</i></b> in forma positiva</item>
        ''' 		<item><b>N17c42</b> - Vista <b>N17c42<i>(Boolean)</i></b> personalizzabile sul segno</item>
        ''' 	</list>
        ''' </overloads>  
        Public Property N17c42() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.N17c42Column), Me.dt750_011.N17c42Column.ColumnName)
            End Get
            Set(ByVal value As Long)
                SetField(MyBase.Item(Me.dt750_011.N17c42Column), value, Me.dt750_011.N17c42Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is the sign-selectable read of N17c42. It is read-only and shares the column with
        ''' the Long property above.
        ''' </summary>
        Public ReadOnly Property N17c42(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_011.N17c42Column), Me.dt750_011.N17c42Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Proprieta' Sys_NumArc
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property Sys_NumArc() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dt750_011.Sys_NumArcColumn), Me.dt750_011.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(MyBase.Item(Me.dt750_011.Sys_NumArcColumn), value, Me.dt750_011.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' Sys_Identity
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property Sys_Identity() As Integer
            Get
                ' This column is read through the Integer helper, so bridator values must fit in Int32.
                Return GetFieldInt(MyBase.Item(Me.dt750_011.Sys_IdentityColumn), Me.dt750_011.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                SetField(MyBase.Item(Me.dt750_011.Sys_IdentityColumn), value, Me.dt750_011.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Proprieta' Sys_NumDic
        ''' </summary>
        ''' <remarks>Effettua la gestione dell'impegno di rispetto dei vincoli di chiave mediante il metodo <see cref="DataRowBase.SetField(Of T)">SetField</see>
        ''' </remarks>  
        Public Property Sys_NumDic() As Integer
            Get
                ' This column is read through the Integer helper, so bridator values must fit in Int32.
                Return GetFieldInt(MyBase.Item(Me.dt750_011.Sys_NumDicColumn), Me.dt750_011.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                SetField(MyBase.Item(Me.dt750_011.Sys_NumDicColumn), value, Me.dt750_011.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class

End Class
