Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_027
    Inherits DataSetBase
    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' N24Tra is read-only here. It only has the form that takes the sign flag, with no
        ''' parameterless getter and no setter, so callers must always pass bolNegative and
        ''' cannot assign it through this row.
        ''' </summary>
        Public ReadOnly Property N24Tra(ByVal bolNegative As Boolean) As Long
            Get
                ' The cell is read through the row indexer with the typed column object, so
                ' renaming the column in the table does not break this line. The name is
                ' passed separately as a string for the base helper. Of Object hands the raw
                ' cell value to GetFieldlong without converting it, including DBNull.Value for
                ' an empty cell. On a row marked Deleted the indexer throws before the helper
                ' is reached.
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N24TraColumn), Me.dt750_027.N24TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each amount column gets two members with one name: this plain read/write property
        ''' and a read-only overload taking bolNegative. Visual Basic picks the overload by
        ''' argument count, so N25Tra and N25Tra(False) make the same call with the same flag
        ''' and return the same value.
        ''' </summary>
        Public Property N25Tra As Long
            Get
                ' The plain getter always passes False as the sign flag; only the overload
                ' lets a caller ask for the adjusted value. Writing dt750_027 without Me
                ' reaches the same field as the Me-qualified form on the other lines.
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N25TraColumn), dt750_027.N25TraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The current cell value is passed alongside the new one, so the base helper
                ' sees both before writing. The setter has no sign flag, so the Long given is
                ' handed over as is, whatever flag a later read uses. For example, writing
                ' -500 stores -500, not 500.
                Me.SetField(Of Long)(Me(Me.dt750_027.N25TraColumn), value, Me.dt750_027.N25TraColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The same read path as the plain getter, with the caller's flag passed through. Every
        ''' pair from here down to N17c21Man follows this shape and differs only in the column
        ''' it targets.
        ''' </summary>
        Public ReadOnly Property N25Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N25TraColumn), Me.dt750_027.N25TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ProvNolImbarTra As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.ProvNolImbarTraColumn), dt750_027.ProvNolImbarTraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.ProvNolImbarTraColumn), value, Me.dt750_027.ProvNolImbarTraColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The sign flag is only passed through here, never stored on the row. Two reads of the
        ''' same cell with different flags can therefore return different results, and neither
        ''' read changes the stored value.
        ''' </summary>
        Public ReadOnly Property ProvNolImbarTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.ProvNolImbarTraColumn), Me.dt750_027.ProvNolImbarTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N16SommeMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16SommeManColumn), dt750_027.N16SommeManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N16SommeManColumn), value, Me.dt750_027.N16SommeManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N16SommeMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16SommeManColumn), Me.dt750_027.N16SommeManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N16ContrMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16ContrManColumn), dt750_027.N16ContrManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N16ContrManColumn), value, Me.dt750_027.N16ContrManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N16ContrMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16ContrManColumn), Me.dt750_027.N16ContrManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N16IndenMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16IndenManColumn), dt750_027.N16IndenManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N16IndenManColumn), value, Me.dt750_027.N16IndenManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N16IndenMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16IndenManColumn), Me.dt750_027.N16IndenManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N16EnasarcoMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16EnasarcoManColumn), dt750_027.N16EnasarcoManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N16EnasarcoManColumn), value, Me.dt750_027.N16EnasarcoManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N16EnasarcoMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16EnasarcoManColumn), Me.dt750_027.N16EnasarcoManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N16c1Man As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16c1ManColumn), dt750_027.N16c1ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' A value written through the setter comes back through the plain getter under
                ' the False flag. Code that needs the adjusted form of what it just stored
                ' must read it again through the overload.
                Me.SetField(Of Long)(Me(Me.dt750_027.N16c1ManColumn), value, Me.dt750_027.N16c1ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N16c1Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N16c1ManColumn), Me.dt750_027.N16c1ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17MutuiAgrMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiAgrManColumn), dt750_027.N17MutuiAgrManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17MutuiAgrManColumn), value, Me.dt750_027.N17MutuiAgrManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17MutuiAgrMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiAgrManColumn), Me.dt750_027.N17MutuiAgrManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17MutuiAgrNewMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiAgrNewManColumn), dt750_027.N17MutuiAgrNewManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17MutuiAgrNewManColumn), value, Me.dt750_027.N17MutuiAgrNewManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17MutuiAgrNewMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiAgrNewManColumn), Me.dt750_027.N17MutuiAgrNewManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17MutuiImmMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiImmManColumn), dt750_027.N17MutuiImmManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17MutuiImmManColumn), value, Me.dt750_027.N17MutuiImmManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17MutuiImmMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiImmManColumn), Me.dt750_027.N17MutuiImmManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17MutuiManMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiManManColumn), dt750_027.N17MutuiManManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17MutuiManManColumn), value, Me.dt750_027.N17MutuiManManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17MutuiManMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17MutuiManManColumn), Me.dt750_027.N17MutuiManManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17SpeseMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17SpeseManColumn), dt750_027.N17SpeseManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17SpeseManColumn), value, Me.dt750_027.N17SpeseManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17SpeseMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17SpeseManColumn), Me.dt750_027.N17SpeseManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogStudioMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogStudioManColumn), dt750_027.N17ErogStudioManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17ErogStudioManColumn), value, Me.dt750_027.N17ErogStudioManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogStudioMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogStudioManColumn), Me.dt750_027.N17ErogStudioManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogSpettMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogSpettManColumn), dt750_027.N17ErogSpettManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17ErogSpettManColumn), value, Me.dt750_027.N17ErogSpettManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogSpettMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogSpettManColumn), Me.dt750_027.N17ErogSpettManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogMusicMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogMusicManColumn), dt750_027.N17ErogMusicManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17ErogMusicManColumn), value, Me.dt750_027.N17ErogMusicManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogMusicMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogMusicManColumn), Me.dt750_027.N17ErogMusicManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogSoccMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogSoccManColumn), dt750_027.N17ErogSoccManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17ErogSoccManColumn), value, Me.dt750_027.N17ErogSoccManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogSoccMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogSoccManColumn), Me.dt750_027.N17ErogSoccManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogVeneziaMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogVeneziaManColumn), dt750_027.N17ErogVeneziaManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17ErogVeneziaManColumn), value, Me.dt750_027.N17ErogVeneziaManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogVeneziaMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogVeneziaManColumn), Me.dt750_027.N17ErogVeneziaManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogCalamStraMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogCalamStraManColumn), dt750_027.N17ErogCalamStraManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17ErogCalamStraManColumn), value, Me.dt750_027.N17ErogCalamStraManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogCalamStraMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17ErogCalamStraManColumn), Me.dt750_027.N17ErogCalamStraManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17AltriOneriMan As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17AltriOneriManColumn), dt750_027.N17AltriOneriManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17AltriOneriManColumn), value, Me.dt750_027.N17AltriOneriManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17AltriOneriMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17AltriOneriManColumn), Me.dt750_027.N17AltriOneriManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17c10Man As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17c10ManColumn), dt750_027.N17c10ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17c10ManColumn), value, Me.dt750_027.N17c10ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17c10Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17c10ManColumn), Me.dt750_027.N17c10ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17c20Man As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17c20ManColumn), dt750_027.N17c20ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_027.N17c20ManColumn), value, Me.dt750_027.N17c20ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17c20Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17c20ManColumn), Me.dt750_027.N17c20ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17c21Man As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17c21ManColumn), dt750_027.N17c21ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' This is the last amount pair. A new amount column needs bridator own pair built
                ' the same way: typed column object, matching ColumnName string, False in the
                ' plain getter, and the caller's flag in the overload.
                Me.SetField(Of Long)(Me(Me.dt750_027.N17c21ManColumn), value, Me.dt750_027.N17c21ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17c21Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dt750_027.N17c21ManColumn), Me.dt750_027.N17c21ManColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
