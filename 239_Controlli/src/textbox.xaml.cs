/*
 * Implements a WPF user control that wraps an inner text box, caselladitesto, and edits one kind
 * of value chosen by Tipo: free text, int, byte, short, decimal, date or time. Keystrokes are
 * filtered and limited in PreviewTextInput, PreviewKeyDown and KeyDown. On
 * PreviewLostKeyboardFocus, lasciafocus parses the typed text, expands short date and time forms
 * and writes the result to the Text dependency property. There CoerceText normalises the value and
 * OnTextChanged writes the display text back. When a DataContext arrives, the control copies its
 * own Text binding onto the inner box, reads the bound property's type by reflection to set the
 * shared nullable flag and display format, and applies limits from property attributes. Tipo must
 * be set early, because its setter creates the calendar and resets the digit limits.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Reflection;
using System.Globalization;
using System.Threading;
using System.Windows.Data;
using System.Windows.Media;
using System.Windows.Controls.Primitives;
using System.Text.RegularExpressions;
using System.Text;

namespace Controlli
{
    /// <summary>
    /// Interaction logic for TextBox.xaml
    /// </summary>
    public partial class TextBox : UserControl
    {
        /// <summary>
        /// Panel holding the calendar and its "Vai a oggi" button. CreaCalendario builds it on
        /// first use and reuses it for every later popup.
        /// </summary>
        private System.Windows.Controls.StackPanel stackcalendario = null;
        /// <summary>
        /// Dates given to DateBloccate, kept so that the getter returns the same list.
        /// </summary>
        private List<DateTime> datebloccate;
        private System.Windows.Controls.Calendar calendario;
        /// <summary>
        /// Pivot for two-digit years in lasciafocus: a two-digit year above this value gets 1900
        /// added, any other gets 2000. For example, if the current year minus 1990 is 35, a typed
        /// 40 becomes 40 + 1900 and a typed 12 becomes 12 + 2000.
        /// </summary>
        int anno2000 = DateTime.Today.Year - 1990;

        /// <summary>
        /// Placeholders shown in the inner box when a Data or Ora field is empty and not nullable.
        /// CoerceText, lasciafocus, GotFocus and KeyDown compare the display text with them to tell
        /// an empty field from a typed value.
        /// </summary>
        public const string maskdata = "__/__/____";
        public const string maskora = "__:__";
        
        /// <summary>
        /// A single popup reused for every calendar opening. It closes on mouse leave, on loss of
        /// keyboard focus, on Escape and after a date is picked.
        /// </summary>
        Popup popupCalendario = new Popup();

        public int SelectionLength { get { return caselladitesto.SelectionLength; } }

        /// <summary>
        /// Setting this adds each date to calendario as a one-day blackout range, so Tipo must
        /// already be Data, because only the Tipo setter creates calendario. A later set does not
        /// remove earlier blackout entries, and setting null only replaces the stored list.
        /// </summary>
        public List<DateTime> DateBloccate
        {
            set
            {
                datebloccate = value;
                if (datebloccate != null)
                {
                    foreach(DateTime d in datebloccate)
                    {
                        calendario.BlackoutDates.Add(new CalendarDateRange(d));
                    }
                }
            }
        
            get
            {
                return datebloccate;
            }
        }
        /// <summary>
        /// Hides the UserControl's Background and Foreground, so that both read and write the inner
        /// box only and the outer control's own brushes stay untouched.
        /// </summary>
        public Brush Background
        {
            get
            {
                return caselladitesto.Background;
            }
            set
            {
                caselladitesto.Background = value;
            }
        }
        public Brush Foreground
        {
            get
            {
                return caselladitesto.Foreground;
            }
            set
            {
                caselladitesto.Foreground = value;
            }
        }
        /// <summary>
        /// Handler lists saved by ClearEvents and put back by RegistraEvents. They stay null until
        /// ClearEvents runs.
        /// </summary>
        private RoutedEventHandlerInfo[] eventilost;
        private RoutedEventHandlerInfo[] eventiprev;
        /// <summary>
        /// Read only for Data fields: when true, the layout code widens the control to 110 and
        /// shows scrollOra as a day stepper.
        /// </summary>
        private bool scrolldatavisible = false;
        public bool ScrollDataVisible
        {
            set
            {
                scrolldatavisible = value;
            }
            get
            {
                return scrolldatavisible;
            }
        }
        /// <summary>
        /// Date that the calendar's "Vai a oggi" button moves the display to. Null means the
        /// machine's current date.
        /// </summary>
        private DateTime? dataodierna = null;
        public DateTime? DataOdierna
        {
            set
            {
                dataodierna = value;
            }
            get
            {
                return dataodierna;
            }
        }
        /// <summary>
        /// Month and year the calendar shows when it opens with no value in Text. A zero month
        /// leaves the display date alone, and a set month with a zero year uses the current year.
        /// </summary>
        int mesecalendario = 0;
        public int MeseCalendario
        {
            set
            {
                mesecalendario = value;
            }
            get
            {
                return mesecalendario;
            }
        }
        int annocalendario = 0;
        public int AnnoCalendario
        {
            set
            {
                annocalendario = value;
            }
            get
            {
                return annocalendario;
            }
        }
        public ContextMenu ContextMenu
        {
            set
            {
                caselladitesto.ContextMenu = value;
            }
            get
            {
                return caselladitesto.ContextMenu;
            }
        }
        public bool AcceptsReturn
        {
            set
            {
                caselladitesto.AcceptsReturn = value;
            }
            get
            {
                return caselladitesto.AcceptsReturn;
            }
        }

        /// <summary>
        /// Raised from caselladitesto_TextChanged only while Text has no binding or the parent is
        /// the StackPanel named "stkfiltri", and from caselladitesto_KeyUp for Standard fields. The
        /// control subscribes to it in the constructor to copy the typed text into Text.
        /// </summary>
        public event EventHandler<TextChangedEventArgs> TextChanged
        {
            add
            {
                TextChangedEvent += value;
            }

            remove
            {
                TextChangedEvent -= value;
            }
        }

        /// <summary>
        /// Backing delegate for TextChanged. After the constructor it holds at least
        /// TextBox_TextChanged, and the direct invocations in this class rely on it being non-null.
        /// </summary>
        EventHandler<TextChangedEventArgs> TextChangedEvent;
        /// <summary>
        /// Becomes true once ConsentiSegno has been assigned through its setter, after which the
        /// Tipo setter stops forcing ConsentiSegno to true.
        /// </summary>
        bool swsegnosettato = false;

        /// <summary>
        /// Typed as object because the stored value changes type with Tipo: string, int, byte,
        /// short, decimal, DateTime or TimeSpan. Every SetValue passes through CoerceText before
        /// OnTextChanged runs, and the property binds two-way by default.
        /// </summary>
        public static readonly DependencyProperty TextProperty = DependencyProperty.Register("Text", typeof(object), 
            typeof(TextBox), new FrameworkPropertyMetadata(null,FrameworkPropertyMetadataOptions.BindsTwoWayByDefault,
            new PropertyChangedCallback(OnTextChanged), new CoerceValueCallback(CoerceText)));

        /// <summary>
        /// True when the bound source property is a Nullable&lt;T&gt;, and set only in
        /// TextBox_DataContextChanged. Throughout the class it decides whether an empty field
        /// becomes null or a zero, and whether it shows the mask or an empty string.
        /// </summary>
        bool nullable = false;

        /// <summary>
        /// When true, OnTextChanged also writes non-Standard values into the inner box, and
        /// Decimale parsing uses NumberStyles.Any with the current culture.
        /// </summary>
        private bool bindingforzato = false;
        public bool BindingForzato
        {
            set
            {
                bindingforzato = value;
            }
            get
            {
                return bindingforzato;
            }
        }

        public double FontSize
        {
            set
            {
                caselladitesto.FontSize = value;
            }
            get
            {
                return caselladitesto.FontSize;
            }
        }

        /// <summary>
        /// Reads and writes the dependency property with a conversion for each Tipo, so the getter
        /// returns a typed value rather than the raw stored object.
        /// </summary>
        public object Text
        {
            
            get 
            {
                object text = (object)GetValue(TextProperty);
                // An empty value, or one equal to InputPrompt, maps to the type's empty form: an
                // empty string for Standard, null or zero for the numeric types depending on
                // nullable, and null for Data and Ora.
                if (text == null || string.IsNullOrEmpty(text.ToString()) || text.ToString() == InputPrompt)
                {
                    switch (Tipo)
                    {
                        case TipoTexbox.Standard:
                            text = string.Empty;
                            break;
                        case TipoTexbox.Intero:
                        case TipoTexbox.Decimale:
                        case TipoTexbox.Byte:
                        case TipoTexbox.Short:
                            if (nullable)
                            {
                                text = null;
                            }
                            else
                                text = 0;
                            break;
                        case TipoTexbox.Data:
                            text = null;
                            break;
                        case TipoTexbox.Ora:
                            text = null;
                            break;
                    }
                }
                else
                {
                    // Each TryParse leaves zero, MinValue or TimeSpan.Zero when it fails, so
                    // stored text that cannot be parsed reads back as the type's zero. For
                    // example, a stored "12a" in an Intero field reads as 0.
                    int valore=0;
                    byte valoreb = 0;
                    short valores = 0;
                    decimal valorec = 0;
                    DateTime datavaore = DateTime.MinValue;
                    TimeSpan valoreora = TimeSpan.Zero;
                    switch (Tipo)
                    {
                        case TipoTexbox.Standard:
                            if ((object)this.InputPrompt == text)
                            {
                                if (nullable)
                                    text = null;
                                else
                                    text = string.Empty;
                            }
                            else
                                text = text.ToString();
                            break;
                        case TipoTexbox.Intero:
                            int.TryParse(text.ToString(), out valore);
                            text = valore;
                            break;
                        case TipoTexbox.Byte:
                            byte.TryParse(text.ToString(), out valoreb);
                            text = valoreb;
                            break;
                        case TipoTexbox.Short:
                            short.TryParse(text.ToString(), out valores);
                            text = valores;
                            break;
                        case TipoTexbox.Decimale:
                            if (BindingForzato)
                            {
                                CultureInfo culture = Thread.CurrentThread.CurrentCulture;
                                decimal.TryParse(text.ToString(), System.Globalization.NumberStyles.Any, culture, out valorec);
                            }
                            else
                                decimal.TryParse(text.ToString(), out valorec);
                            text = valorec;
                            break;
                        // Data returns a string, not a DateTime: the parsed date is formatted with
                        // the current culture's default format. A date that parses to MinValue, or
                        // does not parse at all, reads as null.
                        case TipoTexbox.Data:
                            DateTime.TryParse(text.ToString(), out datavaore);
                            text = datavaore.Date;
                            if ((DateTime)text==DateTime.MinValue)
                                text = null;
                            else
                            {
                                DateTime.TryParse(text.ToString(), out datavaore);
                                text = datavaore.ToString();
                            }
                            break;
                        // A time of exactly zero reads as null on nullable fields, so midnight and
                        // an empty field look the same there.
                        case TipoTexbox.Ora:
                            TimeSpan.TryParse(text.ToString(), out valoreora);
                            text = valoreora;
                            if ((TimeSpan)text == TimeSpan.Zero)
                            {
                                if (nullable)
                                    text = null;
                                else
                                    text = TimeSpan.Zero;
                            }
                            break;
                    }
                }
                return text; 
            }
            set
            {
                // Each numeric branch parses value.ToString(), so both strings and boxed numbers
                // of any type are accepted. A value that cannot be parsed stores the type's zero;
                // for example, "7,5" set on an Intero field stores 0.
                switch (Tipo)
                {
                    case TipoTexbox.Decimale:
                        
                        // Decimale and Intero treat null as empty. Byte, Short, Data and Standard
                        // call value.ToString() first, so they expect a non-null value.
                        if (value == null || string.IsNullOrEmpty(value.ToString()))
                        {
                            if (nullable)
                                value = null;
                            else
                                value = decimal.Zero;
                            SetValue(TextProperty, value);

                        }
                        else
                        {
                            // Unlike the getter with BindingForzato, this parse uses the current
                            // culture's default number style.
                            decimal val=0;
                            decimal.TryParse(value.ToString(), out val);
                            SetValue(TextProperty, val);

                        }
                        break;
                    case TipoTexbox.Intero:
                        if (value == null )
                        {
                            if (nullable)
                                value = null;
                            else
                                value = 0;
                            SetValue(TextProperty, value);

                        }
                        else
                        {
                            int val = 0;
                            int.TryParse(value.ToString(), out val);
                            SetValue(TextProperty, val);

                        }
                        break;
                    case TipoTexbox.Byte:
                        if (string.IsNullOrEmpty(value.ToString()))
                        {
                            if (nullable)
                                value = null;
                            else
                                value = 0;
                            SetValue(TextProperty, value);

                        }
                        else
                        {
                            byte valb = 0;
                            byte.TryParse(value.ToString(), out valb);
                            SetValue(TextProperty, valb);
                        }
                        break;
                    case TipoTexbox.Short:
                        if (string.IsNullOrEmpty(value.ToString()))
                        {
                            if (nullable)
                                value = null;
                            else
                                value = 0;
                            SetValue(TextProperty, value);

                        }
                        else
                        {
                            Int16 vals = 0;
                            Int16.TryParse(value.ToString(), out vals);
                            SetValue(TextProperty, vals);
                        }
                        break;
                    case TipoTexbox.Data:
                        if (string.IsNullOrEmpty(value.ToString()))
                        {
                            if (nullable)
                                value = null;
                            SetValue(TextProperty, value);

                        }
                        else
                        {
                            // TryParse writes DateTime.MinValue to date when parsing fails, so the
                            // Today initialiser never reaches SetValue and an unparsable value is
                            // passed to CoerceText as MinValue.
                            DateTime date = DateTime.Today;
                            DateTime.TryParse(value.ToString(), out date);
                            SetValue(TextProperty, date);
                        }
                        break;
                    case TipoTexbox.Ora:
                        // Null goes straight to SetValue. A non-empty value is parsed with
                        // TimeSpan.TryParse, so "08:30" stores 8 h 30 min and an unparsable string
                        // stores TimeSpan.Zero.
                        if (value == null)
                        {
                            SetValue(TextProperty, null);
                        }
                        
                        else
                            if (string.IsNullOrEmpty(value.ToString()))
                        {
                            if (nullable)
                                value = null;

                        }
                        else
                        {
                            TimeSpan tempo = TimeSpan.Zero;
                            TimeSpan.TryParse(value.ToString(), out tempo);
                            SetValue(TextProperty, tempo);
                        }
                        break;
                    // Standard stores the string form, so setting 42 stores "42".
                    case TipoTexbox.Standard:
                        SetValue(TextProperty, value.ToString());
                        break;
                }
            }
        }

        /// <summary>
        /// Pushes the coerced value back into the inner box. It acts only for a Standard field
        /// whose Text is not null, or for any field when BindingForzato is true; otherwise the
        /// inner box is left as it is.
        /// </summary>
        private static void OnTextChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            TextBox newTextBox = d as TextBox;

            if ((newTextBox.Text != null && newTextBox.Tipo == TipoTexbox.Standard) || newTextBox.BindingForzato)
            {
                if (newTextBox.Tipo == TipoTexbox.Standard)
                    newTextBox.caselladitesto.Text = (string)newTextBox.Text.ToString();
                else
                    switch (newTextBox.Tipo)
                    {
                        case TipoTexbox.Standard:
                            break;
                        // A missing or unparsable date shows the mask; any other date is shown in
                        // the current culture's short date form.
                        case TipoTexbox.Data:
                            DateTime data;
                            if (newTextBox.Text == null)
                                data = DateTime.MinValue;
                            else
                                DateTime.TryParse(newTextBox.Text.ToString(), out data);
                            if (data == DateTime.MinValue)
                                newTextBox.caselladitesto.Text = maskdata;
                            else
                                newTextBox.caselladitesto.Text = data.ToShortDateString();
                            break;
                        case TipoTexbox.Ora:
                            break;
                        // Integer types go through FormattaIntero, which pads with zeros when
                        // RiempiConZeri is set. A null value clears the box.
                        case TipoTexbox.Intero:
                        case TipoTexbox.Byte:
                        case TipoTexbox.Short:
                            if (newTextBox.Text == null)
                                newTextBox.caselladitesto.Text = null;
                            else
                                newTextBox.caselladitesto.Text = newTextBox.FormattaIntero(Convert.ToInt32(newTextBox.Text.ToString()));
                            break;
                        // With BindingForzato, the value is reparsed with NumberStyles.Any in the
                        // current culture and shown with decimal.ToString. Otherwise
                        // FormattaDecimale applies the digit settings.
                        case TipoTexbox.Decimale:
                            if (newTextBox.BindingForzato)
                            {
                                decimal value;
                                CultureInfo culture = Thread.CurrentThread.CurrentCulture;
                                decimal.TryParse(newTextBox.Text.ToString(), System.Globalization.NumberStyles.Any, culture, out value);
                                newTextBox.caselladitesto.Text = value.ToString();
                            }
                            else
                                newTextBox.caselladitesto.Text = newTextBox.FormattaDecimale(Convert.ToDecimal(newTextBox.Text.ToString()));
                            break;
                    }
            }
        }
        /// <summary>
        /// Normalises every value stored in TextProperty and may also rewrite the inner box text as
        /// a side effect. The steps run in order, and later steps override earlier ones. The Ora
        /// and Data cases map empty, masked or zero values to null, Decimale is reparsed, empty
        /// values become null or zero, mask strings become null, and for Standard the prompt texts
        /// become null or an empty string.
        /// </summary>
        private static object CoerceText(DependencyObject d, object value)
        {
            TextBox textBox = d as TextBox;
            object retvalue = value;

            switch (textBox.Tipo)
            {
                case TipoTexbox.Ora:
                    // A time counts as empty when it is null, equals the mask, or is zero while
                    // the inner box is empty or shows "00:00". The box then shows the mask, or
                    // nothing when the field is nullable.
                    if (value == null || value.ToString() == maskora || 
                        ((TimeSpan)value == TimeSpan.Zero &&
                        (textBox.caselladitesto.Text == string.Empty || textBox.caselladitesto.Text == TimeSpan.Zero.ToString(@"hh\:mm"))))
                    {
                        retvalue = null;
                        if (!textBox.nullable)
                            textBox.caselladitesto.Text = maskora;
                        else
                            textBox.caselladitesto.Text = string.Empty;
                    }
                    else
                    {
                        // Other values are parsed from their string form. A zero time becomes null
                        // only on nullable fields, so a non-nullable field keeps midnight.
                        TimeSpan dora;
                        TimeSpan.TryParse(value.ToString(), out dora);
                        retvalue = dora;
                        if(dora==TimeSpan.Zero && textBox.nullable)
                            retvalue=null;
                    }
                    break;
                case TipoTexbox.Data:
                    // A date counts as empty when it is null, equals the mask, or is MinValue
                    // while the box is empty or shows MinValue's short date. As for Ora, the box
                    // then shows the mask or nothing.
                    if (value == null || value.ToString() == maskdata || 
                        ((DateTime)value == DateTime.MinValue && 
                        (textBox.caselladitesto.Text == string.Empty ||
                        textBox.caselladitesto.Text == DateTime.MinValue.ToShortDateString())))
                    {
                        retvalue = null;
                        if (!textBox.nullable)
                            textBox.caselladitesto.Text = maskdata;
                        else
                            textBox.caselladitesto.Text = string.Empty;
                    }
                    else
                    {
                        DateTime data;
                        DateTime.TryParse(value.ToString(), out data);
                        retvalue = data;
                        if (data == DateTime.MinValue && textBox.nullable)
                            retvalue = null;
                    }
                    break;
            }
            // Decimale values are reparsed with the current culture, and a value that does not
            // parse is stored as zero. For example, "3,50" becomes 3.50 under a culture whose
            // decimal separator is a comma.
            if (value != null && textBox.tipo == TipoTexbox.Decimale)
            {
                decimal valore;
                decimal.TryParse(value.ToString(), out valore);
                retvalue = valore;
            }

            // For a null or empty value, a nullable field returns null at once and skips the
            // prompt check below. A non-nullable numeric field given an empty string gets zero. A
            // null value on a non-nullable field keeps whatever the earlier steps set.
            if (value == null || value.ToString() == string.Empty)
            {
                if (textBox.nullable)
                    return null;
                else
                    if (value != null)
                        switch (textBox.Tipo)
                        {
                            case TipoTexbox.Intero:
                            case TipoTexbox.Byte:
                            case TipoTexbox.Short:
                                retvalue = 0;
                                break;
                            case TipoTexbox.Decimale:
                                retvalue = decimal.Zero;
                                break;
                        }
            }
            // The masks are checked again after the empty step, so a mask string always ends as
            // null, even on a non-nullable field.
            if(value!=null)
                if (value.ToString() == maskdata && textBox.Tipo == TipoTexbox.Data)
                    retvalue = null;
            if (value != null)
                if (value.ToString() == maskora && textBox.Tipo == TipoTexbox.Ora)
                    retvalue = null;
            // For Standard, text equal to InputPrompt or FocusPrompt is the placeholder, not data,
            // so it is stored as null or an empty string. This check runs only when InputPrompt is
            // set.
            if (textBox.Tipo == TipoTexbox.Standard && !string.IsNullOrEmpty(textBox.InputPrompt) && value != null &&
                (textBox.InputPrompt == value.ToString() || textBox.FocusPrompt == value.ToString()))
            {
                if (textBox.nullable)
                    retvalue = null;
                else
                    retvalue = string.Empty;
            }
            return retvalue;
        }

        /// <summary>
        /// Reading needs a binding on Text, because it asks the outer binding for a validation
        /// error. Writing true marks that binding invalid and writing false clears it, through
        /// setInvalid.
        /// </summary>
        public bool SetInvalid
        {
            get
            {
                var validationError = GetBindingExpression(TextProperty).ValidationError;
                return validationError != null;
            }

            set
            {
                setInvalid(value);
            }

        }

        /// <summary>
        /// Lets a leading '+' or '-' through GestisciSegno for numeric types, and makes disegna
        /// reserve one more character of width.
        /// </summary>
        private bool consentisegno = false;
        public bool ConsentiSegno
        {
            set
            {
                swsegnosettato = true;
                consentisegno = value;
            }
            get
            {
                return consentisegno;
            }
        }

        /// <summary>
        /// Maximum length of the inner text, enforced in caselladitesto_KeyDown and OnPaste; zero
        /// or less means no limit. For Standard fields with no explicit Width, it also sizes the
        /// control in disegna.
        /// </summary>
        public int LunghezzaMax
        { set; get; }

        /// <summary>
        /// Maximum number of integer digits. KeyDown blocks further digits once it is reached, and
        /// zero turns the check off. The Tipo setter overwrites it, so set it after Tipo.
        /// </summary>
        private int cifreintere = 0;
        public int CifreIntere
        {
            set
            {
                cifreintere = value;
            }
            get
            {
                return cifreintere;
            }
        }

        /// <summary>
        /// Maximum number of digits after the comma for Decimale. It is also used to build the
        /// display format strings.
        /// </summary>
        public int CifreDecimali
        { set; get; }

        /// <summary>
        /// When true, the display formats pad integer parts with zeros to CifreIntere digits.
        /// </summary>
        public bool RiempiConZeri
        { set; get; }

        /// <summary>
        /// Year and month that lasciafocus fills in when only a day, or a day and month, is typed;
        /// zero means not set. A one- or two-digit entry needs both values, while a day-and-month
        /// entry falls back to the current year when AnnoData is zero.
        /// </summary>
        int annodata = 0;
        public int AnnoData
        {
            set
            {
                annodata = value;
            }
            get
            {
                return annodata;
            }
        }
        int mesedata = 0;
        public int MeseData
        {
            set
            {
                mesedata = value;
            }
            get
            {
                return mesedata;
            }
        }

        private TipoTexbox tipo;
        /// <summary>
        /// Setting Tipo configures the child controls and defaults for that kind of value. It must
        /// run after InitializeComponent and before CifreIntere, CifreDecimali and DateBloccate,
        /// which it overwrites or needs. Numeric kinds reset the digit limits and turn
        /// ConsentiSegno on unless it was set explicitly.
        /// </summary>
        public TipoTexbox Tipo
        {
            set
            {
                tipo = value;
                switch(value)
                {
                    case TipoTexbox.Decimale:
                        CifreIntere = 5;
                        CifreDecimali = 2;
                        btnCalendario.Visibility = Visibility.Collapsed;
                        scrollOra.Visibility = Visibility.Collapsed;
                        if (!swsegnosettato)
                            ConsentiSegno = true;
                        break;
                    case TipoTexbox.Byte:
                        CifreIntere = 3;
                        CifreDecimali = 0;
                        btnCalendario.Visibility = Visibility.Collapsed;
                        scrollOra.Visibility = Visibility.Collapsed;
                        if (!swsegnosettato)
                            ConsentiSegno = true;
                        break;
                    case TipoTexbox.Short:
                        CifreIntere = 5;
                        CifreDecimali = 0;
                        btnCalendario.Visibility = Visibility.Collapsed;
                        scrollOra.Visibility = Visibility.Collapsed;
                        if (!swsegnosettato)
                            ConsentiSegno = true;
                        break;
                    case TipoTexbox.Intero:
                        CifreIntere = 5;
                        CifreDecimali = 0;
                        btnCalendario.Visibility = Visibility.Collapsed;
                        scrollOra.Visibility = Visibility.Collapsed;
                        if (!swsegnosettato)
                            ConsentiSegno = true;
                        break;
                    // Each scroll step moves the time by 30 minutes in scrollOra_Scroll, so the
                    // range from 0 to 48 covers the half hours of a day.
                    case TipoTexbox.Ora:
                        btnCalendario.Visibility = Visibility.Collapsed;
                        scrollOra.Visibility = getOraVisible();
                        scrollOra.Scroll += scrollOra_Scroll;
                        scrollOra.Minimum = 0;
                        scrollOra.Maximum = 48;
                        scrollOra.Value = 1;
                        break;
                    // calendario is created only here, which is why DateBloccate and the calendar
                    // button need Tipo to be Data first.
                    case TipoTexbox.Data:
                        btnCalendario.Visibility = Visibility.Visible;
                        calendario = new System.Windows.Controls.Calendar();
                        calendario.SelectedDatesChanged += calendario_SelectedDatesChanged;
                        break;
                    default:
                        btnCalendario.Visibility = Visibility.Collapsed;
                        scrollOra.Visibility = Visibility.Collapsed;
                        break;
                }

            }
            get
            {
                return tipo;
            }
        }

        bool toupper = false;
        /// <summary>
        /// Setting true forces upper-case input in the inner box. Setting false leaves the casing
        /// as it was.
        /// </summary>
        public bool ToUpper
        {
            set
            {
                toupper = value;
                if (toupper)
                    caselladitesto.CharacterCasing = CharacterCasing.Upper;
            }
            get
            {
                return toupper;
            }
        }

        string inputprompt = null;
        /// <summary>
        /// Placeholder shown in grey italic Segoe UI while a Standard field is empty. The setter
        /// shows it at once only if Text reads as an empty string.
        /// </summary>
        public string InputPrompt
        {
            set
            {
                inputprompt = value;
                if (string.IsNullOrEmpty(Text.ToString()))
                {
                    caselladitesto.FontFamily = new FontFamily("Segoe UI");
                    caselladitesto.FontStyle = FontStyles.Italic;
                    caselladitesto.Foreground = Brushes.Gray;
                    this.caselladitesto.Text = value;
                }
            }
            get
            {
                return inputprompt;
            }
        }

        string focusprompt = null;
        /// <summary>
        /// Placeholder shown while a Standard field has focus and is empty. CoerceText and
        /// lasciafocus treat it as no value.
        /// </summary>
        public string FocusPrompt
        {
            set
            {
                focusprompt = value;
            }
            get
            {
                return focusprompt;
            }
        }

        public ScrollBarVisibility VerticalScrollBarVisibility
        {
            get {  return caselladitesto.VerticalScrollBarVisibility; }

            set { caselladitesto.VerticalScrollBarVisibility = value; }

        }



        public TextWrapping TextWrapping
        {
            get { return caselladitesto.TextWrapping;}
            set { caselladitesto.TextWrapping = value; 
            }

        }
        public TextAlignment TextAlignment
        {
            get { return caselladitesto.TextAlignment; }
            set { caselladitesto.TextAlignment = value; }
        }

        /// <summary>
        /// Alignment of the text, in the screens' own words.
        /// </summary>
        public Allineamento Allinea
        {
            get
            {
                switch (caselladitesto.TextAlignment)
                {
                    case TextAlignment.Right: return Allineamento.Destra;
                    case TextAlignment.Center: return Allineamento.Centro;
                    default: return Allineamento.Sinistra;
                }
            }
            set
            {
                switch (value)
                {
                    case Allineamento.Destra: caselladitesto.TextAlignment = TextAlignment.Right; break;
                    case Allineamento.Centro: caselladitesto.TextAlignment = TextAlignment.Center; break;
                    default: caselladitesto.TextAlignment = TextAlignment.Left; break;
                }
            }
        }

        /// <summary>
        /// Width in characters of the field, as DimensioneCarettere reckons it.
        /// </summary>
        public int Size
        {
            get { return size; }
            set
            {
                size = value;
                Width = DimensioneCarettere.Calcola(value);
            }
        }

        private int size;
        public bool IsTabStop
        {
            set { caselladitesto.IsTabStop = value;}
            get { return caselladitesto.IsTabStop;  }
        }

        /// <summary>
        /// Caret position in the inner box, or null whenever keyboard focus is elsewhere.
        /// </summary>
        public int? PosizioneCursore
        {
            get
            {
                if (Keyboard.FocusedElement != caselladitesto)
                    return null;
                else
                    return caselladitesto.SelectionStart;
            }

        }

        /// <summary>
        /// Font, style and brush restored when a prompt placeholder is removed. The constructor
        /// captures the font from the control itself and the brush from the inner box.
        /// </summary>
        Brush defaultfontcolor;
        FontFamily defaultfont;
        FontStyle defaultfontstyle;

        public bool IsReadOnly
        {
            set { caselladitesto.IsReadOnly = value; }
            get { return caselladitesto.IsReadOnly; }
        }

        public int SelectionStart
        {
            get { return caselladitesto.SelectionStart; }
            set { caselladitesto.SelectionStart = value; }

        }

        /// <summary>
        /// Hides UIElement.Focusable with a dependency property of bridator own, so that it can be
        /// bound. A change is forwarded to the edit box, the calendar button and the spin bar.
        /// </summary>
        public bool Focusable
        {
            get 
            {
                if (GetValue(FocusableProperty) == null)
                    return true;
            
                return (bool)GetValue(FocusableProperty);    
            
            }
            set
            {
                SetValue(FocusableProperty, value);
            }
        }
        public static readonly DependencyProperty FocusableProperty =
            DependencyProperty.Register("Focusable", typeof(bool), typeof(TextBox), new FrameworkPropertyMetadata(
                true, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, new PropertyChangedCallback(OnFocusableChanged),
                 new CoerceValueCallback(CoerceFocusable)));

        /// <summary>
        /// Keeps the three child controls in step with the new value. scrollOra's visibility
        /// follows IsEnabled through getOraVisible, not Focusable.
        /// </summary>
        private static void OnFocusableChanged(DependencyObject d,
        DependencyPropertyChangedEventArgs e)
        {
            TextBox newTextBox = d as TextBox;
            newTextBox.caselladitesto.Focusable = newTextBox.Focusable;
            newTextBox.btnCalendario.IsEnabled = newTextBox.Focusable;
            newTextBox.scrollOra.IsEnabled = newTextBox.Focusable;
            newTextBox.scrollOra.Visibility = newTextBox.getOraVisible();
        }
        /// <summary>
        /// Applies the value to the child controls before the change callback runs, and returns
        /// what the inner box took, so the stored value always matches caselladitesto.Focusable.
        /// </summary>
        private static object CoerceFocusable(DependencyObject d, object value)
        {
            TextBox newTextBox = d as TextBox;
            newTextBox.caselladitesto.Focusable = (bool)value;
            newTextBox.btnCalendario.IsEnabled = (bool)value;
            newTextBox.scrollOra.IsEnabled = (bool)value;
            newTextBox.scrollOra.Visibility = newTextBox.getOraVisible();
            return newTextBox.caselladitesto.Focusable;
        }
        /// <summary>
        /// Hides UIElement.IsEnabled with a bindable dependency property. Like Focusable, it is
        /// forwarded to the inner box, the calendar button and the spin bar, and it is read by
        /// btnCalendario_MouseLeftButtonDown and getOraVisible.
        /// </summary>
        public bool IsEnabled
        {
            get
            {
                if (GetValue(IsEnabledProperty) == null)
                    return true;
            
                return (bool)GetValue(IsEnabledProperty);    
            
            }
            set
            {
                SetValue(IsEnabledProperty, value);
            }
        }
        public static readonly DependencyProperty IsEnabledProperty =
            DependencyProperty.Register("IsEnabled", typeof(bool), typeof(TextBox), new FrameworkPropertyMetadata(
                true, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, new PropertyChangedCallback(OnIsEnabledChanged),
                 new CoerceValueCallback(CoerceIsEnabled)));

        private static void OnIsEnabledChanged(DependencyObject d,
        DependencyPropertyChangedEventArgs e)
        {
            TextBox newTextBox = d as TextBox;
            newTextBox.caselladitesto.IsEnabled = newTextBox.IsEnabled;
            newTextBox.btnCalendario.IsEnabled = newTextBox.Focusable;
            newTextBox.scrollOra.IsEnabled = newTextBox.Focusable;
            newTextBox.scrollOra.Visibility = newTextBox.getOraVisible();
        }
        /// <summary>
        /// Sets the children from the incoming value, then returns the inner box's IsEnabled. WPF
        /// can keep that false even when true is passed, for example when an ancestor is disabled.
        /// </summary>
        private static object CoerceIsEnabled(DependencyObject d, object value)
        {
            TextBox newTextBox = d as TextBox;
            newTextBox.caselladitesto.IsEnabled = (bool)value;
            newTextBox.btnCalendario.IsEnabled = (bool)value;
            newTextBox.scrollOra.IsEnabled = (bool)value;
            newTextBox.scrollOra.Visibility = newTextBox.getOraVisible();
            return newTextBox.caselladitesto.IsEnabled;
        }

        /// <summary>
        /// Wires the inner box's events and the paste command, applies the default Standard setup,
        /// and records the font and brush used to undo prompt styling.
        /// </summary>
        public TextBox()
        {
            InitializeComponent();
            // Tipo must be assigned after InitializeComponent, because bridator setter changes the
            // visibility of btnCalendario and scrollOra.
            Tipo = TipoTexbox.Standard;

            this.Height = 24;
            this.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
            this.VerticalAlignment = System.Windows.VerticalAlignment.Top;
            this.DataContextChanged += new DependencyPropertyChangedEventHandler(TextBox_DataContextChanged);
            this.caselladitesto.TextChanged += new TextChangedEventHandler(caselladitesto_TextChanged);
            this.caselladitesto.LostFocus += new RoutedEventHandler(caselladitesto_LostFocus);
            this.caselladitesto.GotFocus += new RoutedEventHandler(caselladitesto_GotFocus);
            this.caselladitesto.KeyDown += new KeyEventHandler(caselladitesto_KeyDown);
            this.caselladitesto.PreviewTextInput += new TextCompositionEventHandler(caselladitesto_PreviewTextInput);
            this.caselladitesto.PreviewKeyDown += new KeyEventHandler(caselladitesto_PreviewKeyDown);
            this.caselladitesto.Drop += caselladitesto_Drop;
            this.caselladitesto.KeyUp+=caselladitesto_KeyUp;
            // Paste is routed to OnPaste so that pasted text is cut to LunghezzaMax. CanPaste
            // keeps the command available.
            this.caselladitesto.CommandBindings.Add(new CommandBinding(ApplicationCommands.Paste, OnPaste, CanPaste));
            RiempiConZeri = false;
            LostFocus += NewTextBox_LostFocus;
            // Focus leaving the control runs lasciafocus here, so the typed value is parsed and
            // stored before focus moves on.
            PreviewLostKeyboardFocus += TextBox_PreviewLostKeyboardFocus;
            caselladitesto.FontFamily = new FontFamily("Segoe UI");
            caselladitesto.FontSize = 12;
            // The textBoxInError style comes from the control's XAML resources.
            caselladitesto.Style = (Style)this.Resources["textBoxInError"];
            // The control listens to its own TextChanged event, so typed text reaches Text along
            // the same path that outside subscribers see.
            this.TextChanged += TextBox_TextChanged;
            defaultfont = this.FontFamily;
            defaultfontstyle = this.FontStyle;
            defaultfontcolor = caselladitesto.Foreground;
            BindingForzato = false;
            popupCalendario.MouseLeave+=popupCalendario_MouseLeave;
            // Sizes the control for the Standard default; disegna runs again on every render.
            disegna();
        }

        /// <summary>
        /// The calendar popup closes as soon as the mouse leaves it, so picking a date needs the
        /// pointer to stay over the calendar.
        /// </summary>
        void popupCalendario_MouseLeave(object sender, MouseEventArgs e)
        {
            popupCalendario.IsOpen = false;
        }

        /// <summary>
        /// For Standard fields, every key release raises TextChanged and stores the inner text in
        /// Text, even when Text is bound. The argument passed is null, because EventArgs is not a
        /// TextChangedEventArgs and the as cast yields null, so subscribers must not read e from
        /// this call.
        /// </summary>
        private void caselladitesto_KeyUp(object sender, KeyEventArgs e)
        {
            if(Tipo==TipoTexbox.Standard)
            {
                EventArgs eventArgs = new EventArgs();
                TextChangedEvent(this, eventArgs as TextChangedEventArgs);
                SetValue(TextProperty, caselladitesto.Text);
            }
        }

        /// <summary>
        /// Copies the typed text into Text only when Text is unbound or the control sits in the
        /// StackPanel named "stkfiltri". With a binding, the inner box's binding set up in
        /// TextBox_DataContextChanged carries the text to the source.
        /// </summary>
        private void TextBox_TextChanged(object sender, TextChangedEventArgs e)
        {
            System.Windows.Controls.StackPanel psack = Parent as System.Windows.Controls.StackPanel;

            if (GetBindingExpression(TextProperty) == null || (psack!=null && psack.Name== "stkfiltri"))
                SetValue(TextProperty, caselladitesto.Text);
        }




        /// <summary>
        /// Drag-and-drop into the box is swallowed, so dropped text never gets past the key
        /// filters.
        /// </summary>
        private void caselladitesto_Drop(object sender, DragEventArgs e)
        {
            e.Handled = true;
        }

        /// <summary>
        /// Numeric fields count zero as empty, so a field holding 0 reports true. Data is empty
        /// only when Text reads as null, which includes dates that do not parse.
        /// </summary>
        public bool IsNullOrEmpty()
        {
            bool testoresult = true;
            switch (Tipo)
            {
                case TipoTexbox.Standard:
                    testoresult = string.IsNullOrEmpty(caselladitesto.Text);
                    break;
                case TipoTexbox.Intero:
                case TipoTexbox.Decimale:
                case TipoTexbox.Byte:
                case TipoTexbox.Short:
                    if (nullable)
                        testoresult = Text == null || decimal.Parse(Text.ToString()) == 0;
                    else
                        testoresult = decimal.Parse(Text.ToString()) == 0;
                    break;
                case TipoTexbox.Data:
                    testoresult = Text == null;
                    break;
                case TipoTexbox.Ora:
                    if (nullable)
                        testoresult = Text == null;
                    else
                        testoresult = Text.ToString() == "00:00";
                    break;
            }
            return testoresult;
        }
        /// <summary>
        /// Parses and stores the typed value before focus leaves the control, and closes the
        /// calendar.
        /// </summary>
        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            lasciafocus();
            popupCalendario.IsOpen = false;
        }
        /// <summary>
        /// A nullable field left blank, with Text null, clears any earlier validation error.
        /// </summary>
        private void NewTextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            if (nullable && (caselladitesto.Text == string.Empty && Text == null))
            {
                Valido();
            }
        }
        /// <summary>
        /// Turns the inner text into the value for Text when focus leaves. Numeric fields parse the
        /// text and clear validation only for a non-zero result or an empty box. Data and Ora
        /// accept several short forms, mark or reset an invalid entry and rewrite the box in a
        /// fixed format. Standard puts the prompt back when the box is blank.
        /// </summary>
        private void lasciafocus()
        {
            int giorno = 0;
            int mese = 0;
            int anno = 0;
            int ore = 0;
            int minuti = 0;
            popupCalendario.IsOpen = false;
            switch (Tipo)
            {
                case TipoTexbox.Decimale:
                    // Text that cannot be parsed, such as "12a", stores 0 and leaves any earlier
                    // validation error in place, because Valido runs only for non-zero values.
                    if (!string.IsNullOrEmpty(caselladitesto.Text))
                    {
                        decimal valore;
                        decimal.TryParse(caselladitesto.Text, out valore);
                        SetValue(TextProperty, valore);
                        if(valore!=0)
                            Valido();
                    }
                    else
                    {
                        // An empty box stores null or zero and clears validation, since empty is
                        // an accepted state for either kind of field.
                        if (nullable)
                            SetValue(TextProperty, null);
                        else
                            SetValue(TextProperty, decimal.Zero);
                        Valido();
                    }
                    break;
                case TipoTexbox.Intero:
                    if (!string.IsNullOrEmpty(caselladitesto.Text))
                    {
                        int valore;
                        int.TryParse(caselladitesto.Text, out valore);
                        SetValue(TextProperty, valore);
                        if (valore != 0)
                            Valido();
                    }
                    else
                    {
                        if (nullable)
                            SetValue(TextProperty, null);
                        else
                            SetValue(TextProperty, 0);
                        Valido();
                    }
                    break;
                case TipoTexbox.Byte:
                    if (!string.IsNullOrEmpty(caselladitesto.Text))
                    {
                        byte valore;
                        byte.TryParse(caselladitesto.Text, out valore);
                        // Byte and Short go through the Text setter instead of SetValue, so they
                        // also pass through bridator type normalisation.
                        Text = valore;
                        if (valore != 0)
                            Valido();
                    }
                    else
                    {
                        if (nullable)
                            SetValue(TextProperty, null);
                        else
                            SetValue(TextProperty, (byte)0);
                        Valido();
                    }
                    break;
                case TipoTexbox.Short:
                    if (!string.IsNullOrEmpty(caselladitesto.Text))
                    {
                        short valore;
                        short.TryParse(caselladitesto.Text, out valore);
                        Text = valore;
                        if (valore != 0)
                            Valido();
                    }
                    else
                    {
                        if (nullable)
                            SetValue(TextProperty, null);
                        else
                            SetValue(TextProperty, (short)0);
                        Valido();
                    }
                    break;
                case TipoTexbox.Data:
                    // The untouched mask means no date was typed, so the stored value is left as
                    // it is.
                    if (caselladitesto.Text == maskdata)
                        return;
                    // Slash forms: "d/m/y" splits into three parts, and "d/m" into two parts that
                    // take the year from AnnoData or the current year. A two-digit year is placed
                    // by the anno2000 pivot.
                    int indice = caselladitesto.Text.IndexOf('/');
                    if (indice > 0)
                    {
                        string[] valori = caselladitesto.Text.Split('/');
                        if (valori.Length == 3)
                        {
                            giorno = int.Parse(valori[0]);
                            mese = int.Parse(valori[1]);
                            anno = int.Parse(valori[2]);
                            if (valori[2].Length == 2)
                            {
                                if (anno > anno2000)
                                    anno = anno + 1900;
                                else
                                    anno = anno + 2000;
                            }
                        }
                        else
                        {
                            giorno = int.Parse(valori[0]);
                            mese = int.Parse(valori[1]);
                            if (AnnoData != 0)
                                anno = AnnoData;
                            else
                                anno = anno = DateTime.Now.Year;
                        }
                    }
                    else
                    {
                        // Digit-only forms, chosen by length: 1 or 2 digits is a day and needs
                        // MeseData and AnnoData; 4 is ddMM with AnnoData or the current year; 5 is
                        // ddMM plus one digit added to 2000; 6 is ddMMyy with the anno2000 pivot;
                        // 8 is ddMMyyyy. For example, "1503" gives day 15 and month 3. Any other
                        // length leaves day, month and year at 0.
                        switch (caselladitesto.Text.Length)
                        {
                            case 1:
                                if (MeseData != 0 && AnnoData != 0)
                                {
                                    giorno = int.Parse(caselladitesto.Text.Substring(0, 1));
                                    mese = MeseData;
                                    anno = AnnoData;
                                }
                                break;
                            case 2:
                                if (MeseData != 0 && AnnoData != 0)
                                {
                                    giorno = int.Parse(caselladitesto.Text.Substring(0, 2));
                                    mese = MeseData;
                                    anno = AnnoData;
                                }
                                break;
                            case 4:
                                giorno = int.Parse(caselladitesto.Text.Substring(0, 2));
                                mese = int.Parse(caselladitesto.Text.Substring(2, 2));
                                if (AnnoData != 0)
                                    anno = AnnoData;
                                else
                                    anno = DateTime.Now.Year;
                                break;
                            case 5:
                                giorno = int.Parse(caselladitesto.Text.Substring(0, 2));
                                mese = int.Parse(caselladitesto.Text.Substring(2, 2));
                                anno = 2000 + int.Parse(caselladitesto.Text.Substring(4, 1));
                                break;
                            case 6:
                                giorno = int.Parse(caselladitesto.Text.Substring(0, 2));
                                mese = int.Parse(caselladitesto.Text.Substring(2, 2));
                                anno = int.Parse(caselladitesto.Text.Substring(4, 2));
                                if (anno > anno2000)
                                    anno = anno + 1900;
                                else
                                    anno = anno + 2000;
                                break;
                            case 8:
                                giorno = int.Parse(caselladitesto.Text.Substring(0, 2));
                                mese = int.Parse(caselladitesto.Text.Substring(2, 2));
                                anno = int.Parse(caselladitesto.Text.Substring(4, 4));
                                break;
                        }
                    }
                    // An impossible date makes the DateTime constructor throw
                    // ArgumentOutOfRangeException; this includes month 13 and the all-zero result
                    // of an unmatched form. The field is then marked invalid and Text is set to
                    // null, with the mask shown unless the field is nullable.
                    DateTime data;
                    try
                    {
                        data = new DateTime(anno, mese, giorno);
                    }
                    catch (ArgumentOutOfRangeException ex)
                    {
                        data = DateTime.MinValue;
                        setInvalid();
                    }
                    // A valid date is rewritten in the box as dd/MM/yyyy, so "1503" reads back
                    // with slashes and a four-digit year.
                    if(data != DateTime.MinValue)
                    {
                        caselladitesto.Text = data.Date.ToString("dd/MM/yyyy");
                        SetValue(TextProperty, data);
                        Valido();
                    }
                    else
                    {
                        SetValue(TextProperty, null);
                        if (!nullable)
                            caselladitesto.Text = maskdata;
                    }
                    popupCalendario.IsOpen = false;
                    break;
                case TipoTexbox.Ora:
                    if (caselladitesto.Text == maskora)
                        return;
                    // Time forms: "h:m" splits on the colon. One or two digits are hours with zero
                    // minutes, so "9" is 9:00. Three or four digits take the first two as hours
                    // and the rest as minutes, so "0930" is 9 hours 30 minutes. An empty box
                    // leaves both at zero.
                    string valoreora = caselladitesto.Text;
                    int indiceordX = valoreora.IndexOf(':');
                    if (indiceordX > 0)
                    {
                        string[] valori = valoreora.Split(':');
                        ore = int.Parse(valori[0]);
                        minuti = int.Parse(valori[1]);
                    }
                    else 
                    { 
                        switch (valoreora.Length)
                        {
                            case 1:
                            case 2:
                                ore = int.Parse(valoreora);
                                minuti = 0;
                                break;
                            case 3:
                            case 4:
                                ore = int.Parse(valoreora.Substring(0, 2));
                                minuti = int.Parse(valoreora.Substring(2, valoreora.Length - 2));
                                break;

                        }
                    }
                    // A zero time from an empty box becomes null through the Text setter, and the
                    // box shows the mask or stays empty. Any other time is stored and validation
                    // is cleared; this includes midnight typed as "0".
                    TimeSpan tempo;
                    try
                    {
                        tempo = new TimeSpan(ore, minuti, 0);
                    }
                    catch (ArgumentOutOfRangeException ex)
                    {
                        tempo = TimeSpan.MinValue;
                        SetValue(TextProperty, tempo);
                    }
                    if (tempo != TimeSpan.MinValue)
                    {
                        if (tempo == TimeSpan.Zero && this.caselladitesto.Text == string.Empty)
                        {
                            this.Text = null;
                            if (!nullable)
                                caselladitesto.Text = maskora;
                            else
                                caselladitesto.Text = string.Empty;

                        }
                        else
                            this.Text = tempo;
                        Valido();
                    }
                    else
                    {
                        // Fallback for when the TimeSpan constructor throws: a nullable field is
                        // cleared, and otherwise TimeSpan.MinValue stays stored.
                        if (nullable)
                        {
                            SetValue(TextProperty, null);
                            caselladitesto.Text = string.Empty;
                        }
                        else
                        {
                            SetValue(TextProperty, TimeSpan.MinValue);
                            caselladitesto.Text = maskdata;
                        }
                    }
                    break;
                case TipoTexbox.Standard:
                    // FocusPrompt still in the box means nothing was typed, so it is cleared
                    // before the empty check.
                    if (caselladitesto.Text == FocusPrompt)
                        caselladitesto.Text = string.Empty;

                    // A blank box, or one still showing InputPrompt, is stored as null on nullable
                    // fields. On other fields it is stored as an empty string, and the prompt is
                    // shown again in grey italics.
                    if ((!string.IsNullOrEmpty(InputPrompt) && string.IsNullOrEmpty(caselladitesto.Text)) || caselladitesto.Text == InputPrompt)
                    {
                        if (nullable)
                        {
                            SetValue(TextProperty, null);
                        }
                        else
                        { 
                            SetValue(TextProperty, string.Empty);
                            caselladitesto.Text = InputPrompt;
                            caselladitesto.FontFamily = new FontFamily("Segoe UI");
                            caselladitesto.FontStyle = FontStyles.Italic;
                            caselladitesto.Foreground = Brushes.Gray;
                        }
                        
                    }
                    break;
            }
        }

        private void caselladitesto_LostFocus(object sender, RoutedEventArgs e)
        {
        }

        /// <summary>
        /// Forwards the inner box's TextChanged only under the same unbound-or-"stkfiltri"
        /// condition as TextBox_TextChanged. A bound field therefore raises the event only from
        /// caselladitesto_KeyUp, and only when it is Standard.
        /// </summary>
        void caselladitesto_TextChanged(object sender, TextChangedEventArgs e)
        {
            System.Windows.Controls.StackPanel psack = Parent as System.Windows.Controls.StackPanel;
            if (GetBindingExpression(TextProperty) == null || (psack != null && psack.Name == "stkfiltri"))
                TextChangedEvent(sender, e);
        }
        /// <summary>
        /// Produces the display text for a raw value by Tipo. Empty input shows the prompt, a zero,
        /// an empty string or the mask; other input is formatted through FormattaIntero,
        /// FormattaDecimale or the dd/MM/yyyy date form.
        /// </summary>
        private void formattatesto(string testo)
        {
            if (string.IsNullOrEmpty(testo))
            {
                switch (Tipo)
                {
                    case TipoTexbox.Standard:
                        if (!string.IsNullOrEmpty(InputPrompt))
                        {
                            this.caselladitesto.Text = InputPrompt;
                            caselladitesto.FontFamily = new FontFamily("Segoe UI");
                            caselladitesto.FontStyle = FontStyles.Italic;
                            caselladitesto.Foreground = Brushes.Gray;
                        }
                        else
                        {
                            caselladitesto.Text = string.Empty;
                            caselladitesto.FontFamily = defaultfont;
                            caselladitesto.FontStyle = defaultfontstyle;
                            caselladitesto.Foreground = defaultfontcolor;
                        }
                        break;
                    case TipoTexbox.Intero:
                        if (nullable)
                        {
                            caselladitesto.Text = string.Empty;
                        }
                        else
                            caselladitesto.Text = FormattaIntero(0);
                        break;
                    case TipoTexbox.Byte:
                        if (nullable)
                        {
                            caselladitesto.Text = string.Empty;
                        }
                        else
                            caselladitesto.Text = FormattaIntero(0);
                        break;
                    case TipoTexbox.Short:
                        if (nullable)
                        {
                            caselladitesto.Text = string.Empty;
                        }
                        else
                            caselladitesto.Text = FormattaIntero(0);
                        break;
                    case TipoTexbox.Decimale:
                        if (nullable)
                        {
                            caselladitesto.Text = string.Empty;
                        }
                        else
                            caselladitesto.Text = FormattaDecimale(decimal.Zero);
                            break;
                    case TipoTexbox.Data:
                        caselladitesto.Text = maskdata;
                        break;
                    case TipoTexbox.Ora:
                        caselladitesto.Text = maskora;
                        break;
                }
            }
            else
            {
                decimal nurodec;
                DateTime data;
                TimeSpan ora;
                switch (Tipo)
                {
                    case TipoTexbox.Standard:
                        caselladitesto.Text = testo;
                        break;
                    case TipoTexbox.Intero:
                    case TipoTexbox.Byte:
                    case TipoTexbox.Short:
                        caselladitesto.Text = FormattaIntero(testo);
                        break;
                    case TipoTexbox.Decimale:
                        if(!string.IsNullOrEmpty(testo))
                        {
                            decimal.TryParse(testo,out nurodec);
                            caselladitesto.Text = FormattaDecimale(nurodec);
                        }
                        else
                        {
                            if(nullable)
                                caselladitesto.Text = string.Empty;
                            else
                                caselladitesto.Text = FormattaDecimale(decimal.Zero);
                        }
                        break;
                    // The second TryParse, with the it-IT culture, overwrites the first result, so
                    // input such as "05/03" is read as day 5, month 3.
                    case TipoTexbox.Data:
                        DateTime.TryParse(testo, out data);
                        DateTime.TryParse(testo, new System.Globalization.CultureInfo("it-IT"), System.Globalization.DateTimeStyles.None, out data);
                        if(data!=DateTime.MinValue)
                            caselladitesto.Text = data.Date.ToString("dd/MM/yyyy");
                        else
                            caselladitesto.Text = maskdata;
                        break;
                    // Only a zero time changes the box, to the mask; any other time leaves the box
                    // text as it was.
                    case TipoTexbox.Ora:
                        TimeSpan.TryParse(testo, out ora);
                        if (ora == TimeSpan.Zero)
                            caselladitesto.Text = maskora;
                        break;
                }

            }

        }
        /// <summary>
        /// Rebuilds the inner box's binding whenever the DataContext changes. It clears old errors
        /// and bindings, then copies path and mode from the outer Text binding onto a new binding
        /// to the new DataContext. It also derives nullable, StringFormat and the validation flags
        /// from the bound property's type. Without an outer binding on Text, the inner box is left
        /// unbound.
        /// </summary>
        private void TextBox_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            BindingExpression be = caselladitesto.GetBindingExpression(TextProperty);
            if (be != null)
                Validation.ClearInvalid(be);
            TextBox eventTextBox = (TextBox)sender;
            BindingExpression b = eventTextBox.GetBindingExpression(TextProperty);
            BindingOperations.ClearAllBindings(caselladitesto);
            Binding newbind = new Binding();
            if (b != null)
            {
                newbind.Source = DataContext;
                newbind.Path = b.ParentBinding.Path;
                newbind.Mode = b.ParentBinding.Mode;
                newbind.ValidatesOnDataErrors = true;
                newbind.ValidatesOnExceptions = false;
                newbind.ConverterCulture = Thread.CurrentThread.CurrentCulture;
                newbind.NotifyOnValidationError = true;
                // Non-Standard fields write back to the source only on lost focus, after
                // lasciafocus has normalised the text. Standard fields write on every change.
                newbind.UpdateSourceTrigger = UpdateSourceTrigger.LostFocus;
                if (Tipo == TipoTexbox.Standard)
                    newbind.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;

                // Forces day-first patterns on the current thread's culture, which every later
                // parse and format on that thread also uses. If the culture is read-only, the
                // setters throw InvalidOperationException and the patterns stay unchanged.
                DateTimeFormatInfo info = Thread.CurrentThread.CurrentCulture.DateTimeFormat;
                try
                {
                    info.ShortDatePattern = "dd/MM/yyyy";
                    info.LongDatePattern = "dd/MM/yyyy";
                    info.FullDateTimePattern = "dd/MM/yyyy";
                }
                catch (InvalidOperationException ex)
                {

                }
                newbind.ConverterCulture.DateTimeFormat = info;
                if (newbind.Source != null)
                {
                    Type recottipo = null;
                    PropertyInfo proprieta = null;
                    // A dotted path such as "A.B" is walked one segment at a time. The first name
                    // is looked up on the source's type and each later name on the previous
                    // property's type, so recottipo ends as the type of the last segment found. A
                    // segment that matches no property leaves the previous type in place.
                    string[] spezzato = newbind.Path.Path.ToString().Split('.');
                    if(spezzato.Length>1)
                    {
                        for (int lavorazione = 0; lavorazione < spezzato.Length; lavorazione++)
                        {
                            if (lavorazione == 0)
                            {
                                foreach (PropertyInfo testo in newbind.Source.GetType().GetProperties())
                                {
                                    if (testo.Name == spezzato[0])
                                    {
                                        recottipo = testo.PropertyType;
                                        proprieta = testo;
                                        break;
                                    }
                                }
                            }
                            else
                            {
                                foreach (PropertyInfo testo in recottipo.GetProperties())
                                {
                                    if (testo.Name == spezzato[lavorazione])
                                    {
                                        recottipo = testo.PropertyType;
                                        proprieta = testo;
                                        break;
                                    }
                                }
                            }
                        }
                    }
                    else
                    {
                        // A plain path is looked up on the source, then on the outer binding's
                        // DataItem. If neither has the property, the method returns with the inner
                        // box unbound, because ClearAllBindings has already run.
                        proprieta = newbind.Source.GetType().GetProperty(newbind.Path.Path);
                        if (proprieta == null)
                        {
                            if (b.DataItem != null)
                            {
                                proprieta = b.DataItem.GetType().GetProperty(newbind.Path.Path);
                                if (proprieta == null)
                                {
                                    return;
                                }
                                else
                                {
                                    newbind.Source = b.DataItem;
                                }
                            }
                            else
                            {
                                return;
                            }
                        }
                        recottipo = proprieta.PropertyType;
                    }
                    // nullable is true only for Nullable<T>. A string or other reference type
                    // counts as not nullable, so an empty Standard field stores an empty string.
                    nullable = recottipo.IsGenericType && recottipo.GetGenericTypeDefinition() == typeof(Nullable<>);
                    // StringFormat follows the property type: dates as dd/MM/yyyy, times as
                    // hh\:mm, integers through FormatoValoreIntero, and decimal and double through
                    // FormattaValoreDecimale. These formats use CifreIntere, CifreDecimali and
                    // RiempiConZeri as they stand before the attributes below are read.
                    if (recottipo == typeof(DateTime) || recottipo == typeof(Nullable<DateTime>))
                        newbind.StringFormat = "dd/MM/yyyy";
                    if (recottipo == typeof(TimeSpan) || recottipo == typeof(Nullable<TimeSpan>))
                        newbind.StringFormat = @"hh\:mm";

                    if (recottipo == typeof(int) || recottipo == typeof(Nullable<int>) ||
                        recottipo == typeof(int) || recottipo == typeof(Nullable<int>))
                        newbind.StringFormat = FormatoValoreIntero();
                    if (recottipo == typeof(short) || recottipo == typeof(Nullable<short>) ||
                       recottipo == typeof(short) || recottipo == typeof(Nullable<short>))
                        newbind.StringFormat = FormatoValoreIntero();
                    if (recottipo == typeof(byte) || recottipo == typeof(Nullable<byte>))
                        newbind.StringFormat = FormatoValoreIntero();
                    if (recottipo == typeof(decimal) || recottipo == typeof(Nullable<decimal>) ||
                        recottipo == typeof(double) || recottipo == typeof(Nullable<double>))
                        newbind.StringFormat = FormattaValoreDecimale();

                    // Non-nullable properties report conversion exceptions as validation errors.
                    // Nullable properties turn off both kinds of validation, so an empty nullable
                    // field never shows an error from this binding.
                    if (nullable == false)
                    {
                        newbind.ValidatesOnExceptions = true;
                    }
                    else
                    {
                        newbind.ValidatesOnDataErrors = false;
                        newbind.ValidatesOnExceptions = false;
                    }
                    caselladitesto.SetBinding(System.Windows.Controls.TextBox.TextProperty, newbind);

                    // Attributes on the bound property configure the field and are matched by
                    // their full type name. LunghezzaMax is taken only while Width is 0.
                    IEnumerable<object> valoriattributi = proprieta.GetCustomAttributes(true);
                    foreach (object valore in valoriattributi)
                    {
                        switch (valore.GetType().ToString())
                        {
                            case "Libreria.LunghezzaMax":
                                if (this.Width == 0)
                                    LunghezzaMax = ((Libreria.LunghezzaMax)valore).Lunghezza;
                                break;
                            case "Libreria.CifreIntere":
                                CifreIntere = ((Libreria.CifreIntere)valore).NumeroCifre;
                                break;
                            case "Libreria.CifreDecimali":
                                CifreDecimali = ((Libreria.CifreDecimali)valore).NumeroCifreDecimali;
                                break;
                            case "Libreria.RiempiConZeri":
                                RiempiConZeri = ((Libreria.RiempiConZeri)valore).Valore;
                                break;
                            case "Libreria.ToUpper":
                                ToUpper = ((Libreria.ToUpper)valore).Valore;
                                break;

                        }
                    }
                }
            }

        }
        /// <summary>
        /// Clears placeholders so that typing starts from an empty box: the mask for Data and Ora,
        /// a lone "0" for numeric types, and InputPrompt for Standard, which is replaced by
        /// FocusPrompt when one is set. The whole text is then selected, so the first key replaces
        /// it.
        /// </summary>
        private void caselladitesto_GotFocus(object sender, RoutedEventArgs e)
        {
            switch (Tipo)
            {
                case TipoTexbox.Data:
                    if (caselladitesto.Text == maskdata)
                        caselladitesto.Text = "";
                    break;
                case TipoTexbox.Ora:
                    if (caselladitesto.Text == maskora)
                        caselladitesto.Text = "";
                    break;
                case TipoTexbox.Standard:
                    if ((!string.IsNullOrEmpty(InputPrompt) && caselladitesto.Text == InputPrompt) || string.IsNullOrEmpty(caselladitesto.Text))
                    {
                        if (!string.IsNullOrEmpty(FocusPrompt))
                        {
                            caselladitesto.Text = FocusPrompt;
                            caselladitesto.FontFamily = new FontFamily("Segoe UI");
                            caselladitesto.FontStyle = FontStyles.Italic;
                            caselladitesto.Foreground = Brushes.Gray;
                            this.SelectionStart = 0;
                        }
                        else
                        {
                            caselladitesto.Text = "";
                            caselladitesto.FontFamily = defaultfont;
                            caselladitesto.FontStyle = defaultfontstyle;
                            caselladitesto.Foreground = defaultfontcolor;
                        }
                            
                    }
                    break;
                case TipoTexbox.Intero:
                case TipoTexbox.Decimale:
                case TipoTexbox.Byte:
                case TipoTexbox.Short:
                    if (caselladitesto.Text == "0")
                        caselladitesto.Text = "";
                    break;
            }
            caselladitesto.SelectAll();
        }
        /// <summary>
        /// Builds a custom format of CifreIntere zeros when padding is on; for example, "00000" for
        /// 5 digits shows 42 as "00042". Otherwise it returns an empty string.
        /// </summary>
        private string FormatoValoreIntero()
        {
           if (CifreIntere > 0 && RiempiConZeri)
            {
                StringBuilder format = new StringBuilder();
                for (int count = 0; count < CifreIntere; count++)
                    format.Append("0");
                return format.ToString();
            }

           return string.Empty;
        }

        /// <summary>
        /// Builds a composite format for the binding's StringFormat. It has integer zeros
        /// (CifreIntere of them when padding is on, otherwise one), a point, and then CifreDecimali
        /// zeros, or two when none are set. For example, CifreIntere 5, CifreDecimali 2 and no
        /// padding give "{0:0.00}"; with padding the result is "{0:00000.00}".
        /// </summary>
        private string FormattaValoreDecimale()
        {
                StringBuilder format = new StringBuilder("{0:");
                if (CifreIntere > 0 && RiempiConZeri)
                {
                    for (int count = 0; count < CifreIntere; count++)
                        format.Append("0");
                }
                else
                    format.Append("0");
                format.Append(".");
                if (CifreDecimali > 0)
                {
                    for (int count = 0; count < CifreDecimali; count++)
                        format.Append("0");
                }
                else
                    format.Append("00");
                format.Append("}");
                return format.ToString();
        }


        /// <summary>
        /// Pads to CifreIntere digits with a zero format when RiempiConZeri is on. A negative value
        /// keeps its sign in front, so -42 with 5 digits gives "-00042".
        /// </summary>
        private string FormattaIntero(int intero)
        {
            if (CifreIntere > 0 && RiempiConZeri)
            {
                StringBuilder format = new StringBuilder();
                for (int count = 0; count < CifreIntere; count++)
                    format.Append("0");
                return intero.ToString(format.ToString());
            }
            return intero.ToString();
        }
        /// <summary>
        /// Text that does not parse as an int is shown as 0.
        /// </summary>
        private string FormattaIntero(string intero)
        {
            int numero;
            int.TryParse(intero, out numero);
            return FormattaIntero(numero);
        }

        /// <summary>
        /// Shows hours and minutes as two digits each. Days are dropped, so 25 hours shows as
        /// "01:00".
        /// </summary>
        private static string FormattaOra(TimeSpan tempo)
        {
            return tempo.Hours.ToString("00") + ":" + tempo.Minutes.ToString("00");
        }

        /// <summary>
        /// Builds a composite format from integer placeholders, a ',' and decimal placeholders,
        /// then formats the value with the current culture. The integer part is padded with zeros
        /// to CifreIntere when RiempiConZeri is set. Otherwise it is "0" when the rounded value has
        /// at most one character, and "#" when it has more; the minus sign counts, so -3.4 gets
        /// "#".
        /// </summary>
        private string FormattaDecimale(decimal decimale)
        {
            StringBuilder format = new StringBuilder("{0:");
            int lunghezzainteri = Math.Round(decimale, 0).ToString().Length;
            if (CifreIntere > 0 && RiempiConZeri)
            {
                for (int count = 0; count < CifreIntere; count++)
                    format.Append("0");
            }
            else
                if(lunghezzainteri<=1)
                    format.Append("0");
                else
                    format.Append("#");
            format.Append(",");
            if (CifreDecimali > 0)
            {
                for (int count = 0; count < CifreDecimali; count++)
                    format.Append("0");
            }
            else
                format.Append("#");
            format.Append("}");
            return string.Format(format.ToString(), decimale);
        }


        /// <summary>
        /// Marks the outer Text binding invalid; without a binding, nothing happens.
        /// </summary>
        private void setInvalid()
        {
            setInvalid(true);
        }

        /// <summary>
        /// The error is attached with ExceptionValidationRule as its rule; true marks the binding
        /// and false clears it. Only the outer binding is touched here, while Valido clears the
        /// inner one as well.
        /// </summary>
        private void setInvalid(bool valido)
        {
            var b = GetBindingExpression(TextProperty);
            if (b != null)
            {
                if (valido)
                {
                    var error = new ValidationError(new ExceptionValidationRule(), b);
                    Validation.MarkInvalid(b, error);
                }
                else
                {
                    Validation.ClearInvalid(b);
                }
            }
        }

        /// <summary>
        /// Clears validation errors on both the inner box's binding and the outer Text binding,
        /// because either can carry an error. The inner one gets errors from its
        /// ValidatesOnExceptions and ValidatesOnDataErrors settings, and the outer one from
        /// setInvalid.
        /// </summary>
        private void Valido()
        {
            var bs = caselladitesto.GetBindingExpression(System.Windows.Controls.TextBox.TextProperty);
            if (bs != null)
                Validation.ClearInvalid(bs);

            var b = GetBindingExpression(TextProperty);
            if (b != null) Validation.ClearInvalid(b);
        }

        /// <summary>
        /// Hides UIElement.Focus. It waits about 100 ms on a thread-pool thread, then focuses the
        /// inner box through its Dispatcher; the call itself does not wait for that.
        /// </summary>
        public bool Focus()
        {
            bool esito = false;
            ThreadPool.QueueUserWorkItem(a =>
            {
                Thread.Sleep(100);
                this.caselladitesto.Dispatcher.Invoke(() => { esito = caselladitesto.Focus(); });
            });
            return esito;
        }

        public void SelectAll()
        {
            caselladitesto.SelectAll();
        }
        /// <summary>
        /// Tells whether a key is one of the digit, numpad digit, comma, period, decimal or
        /// subtract keys. caselladitesto_KeyDown removes a selection only ahead of these keys.
        /// </summary>
        private bool CarattereValido(Key caratteredainserire)
        {
            bool sw = false;


            if (caratteredainserire >= Key.D0 && caratteredainserire <= Key.D9 || 
                caratteredainserire >= Key.NumPad0 && caratteredainserire <= Key.NumPad9 || 
                caratteredainserire==Key.OemComma || caratteredainserire== Key.Decimal || caratteredainserire==Key.OemPeriod ||
                caratteredainserire == Key.Subtract)
                sw = true;
            return sw;
        }

        /// <summary>
        /// Returns true when the character must be blocked, because bridator result goes into e.Handled.
        /// For Decimale, a '.' or ',' is blocked and a comma is inserted at the caret instead when
        /// there is none yet, so either key types the comma this control parses on. Note that
        /// digits pass only because Handled stays false.
        /// </summary>
        private bool CarattereValido(char caratteredainserire, System.Windows.Controls.TextBox t)
        {
            bool res = false;
            switch (Tipo)
            {
                // '+' and '-' are blocked as characters and handled by GestisciSegno, which
                // toggles a leading sign. With ConsentiSegno false, the sign is simply blocked.
                case TipoTexbox.Decimale:
                    if (!char.IsDigit(caratteredainserire))
                    {
                        if (caratteredainserire == '.' || caratteredainserire == ',')
                        {
                            int index = t.Text.IndexOf(",");
                            if (index > 0)
                                res = true;
                            else
                            {
                                // Example: in "12" with the caret at 2, typing '.' turns the text
                                // into "12," with the caret at 3, and the '.' itself is blocked.
                                res = true;
                                int inde = t.SelectionStart;
                                t.Text = t.Text.Insert(inde, ",");
                                t.SelectionStart = inde + 1;
                            }
                        }
                        else
                            res = true;
                    }
                    if ((caratteredainserire == '-' || caratteredainserire == '+') && ConsentiSegno)
                        GestisciSegno(caratteredainserire,t);
                    break;
                case TipoTexbox.Intero:
                case TipoTexbox.Byte:
                case TipoTexbox.Short:
                    if (!char.IsDigit(caratteredainserire))
                        res = true;
                    if ((caratteredainserire == '-' || caratteredainserire == '+') && ConsentiSegno)
                        GestisciSegno(caratteredainserire, t);
                    

                    break;
                // Data accepts only digits and '/', and Ora only digits and ':'. Standard never
                // blocks anything here.
                case TipoTexbox.Data:
                    if(!char.IsDigit(caratteredainserire) && caratteredainserire != '/')
                    {
                        res = true;
                    }
                    break;
                case TipoTexbox.Ora:
                    if (!char.IsDigit(caratteredainserire) && caratteredainserire != ':')
                    {
                        res = true;
                    }

                    break;

            }
            return res;
            
        }
        /// <summary>
        /// Enforces lengths and positions that character filtering cannot see. Modifier keys and
        /// Ctrl shortcuts pass, and Escape closes the calendar. A selection about to be replaced by
        /// a numeric or separator key is removed first, so the limit checks below measure the text
        /// without it. Each Tipo then blocks keys by setting e.Handled.
        /// </summary>
        void caselladitesto_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Tab || e.Key == Key.LeftShift || e.Key == Key.RightShift ||
                e.Key == Key.LeftCtrl || e.Key == Key.RightCtrl || e.Key == Key.LeftAlt || e.Key == Key.RightAlt ||
                e.Key == Key.System)
                return;
            // Ctrl shortcuts such as copy and paste bypass every limit. Paste applies bridator own
            // limit in OnPaste.
            if(e.KeyboardDevice.IsKeyDown(Key.LeftCtrl) || e.KeyboardDevice.IsKeyDown(Key.RightCtrl))
            {
                return;
            }
            if (e.Key == Key.Escape && popupCalendario.IsOpen)
            {
                popupCalendario.IsOpen = false;
                return;
            }
            System.Windows.Controls.TextBox t = (System.Windows.Controls.TextBox)sender;
            int index = t.SelectionStart;
            // With all text selected, the box is cleared for keys in the ranges that
            // CarattereSpeciale treats as ordinary, and for Decimale separators or minus. With
            // only part selected, that part is cut out.
            if (CarattereValido(e.Key))
            {
                if (t.SelectionLength > 0)
                {
                    if (t.SelectionLength == t.Text.Length)
                    {
                        if (!CarattereSpeciale(e.Key) || (Tipo==TipoTexbox.Decimale && (e.Key==Key.OemPeriod || e.Key==Key.OemComma || e.Key==Key.Decimal || e.Key == Key.Subtract)))
                            t.Text = "";
                    }
                    else
                    {
                        t.Text = t.Text.Substring(0, t.SelectionStart) +
                            t.Text.Substring(t.SelectionStart + t.SelectionLength, t.Text.Length -
                            (t.SelectionLength + t.SelectionStart));
                    }
                }
            }
            // Changing Text moves the caret, so the saved position is put back.
            t.SelectionStart = index;
            // For example, with LunghezzaMax 10 and ten characters typed, any key other than Enter
            // that reaches this handler is blocked, unless all the text is selected.
            if (LunghezzaMax > 0)
            {
                if (caselladitesto.Text.Length >= LunghezzaMax)
                {
                    // When the box is full and all of bridator text is selected, the text is cleared,
                    // so the next key starts over instead of being blocked.
                    if (caselladitesto.SelectedText == caselladitesto.Text)
                    {
                        caselladitesto.Text = string.Empty;
                    }
                    else
                    {
                        if (e.Key != Key.Enter)
                        {
                            e.Handled = true;
                            return;
                        }
                    }
                }
            }
            int biindex, biindex3;
            switch (Tipo)
            {
                // Typing over a prompt first clears it; for InputPrompt it also restores the
                // default font, so typed text is not grey.
                case TipoTexbox.Standard:
                    if(FocusPrompt == caselladitesto.Text)
                        caselladitesto.Text = string.Empty;

                    if (this.InputPrompt == caselladitesto.Text)
                    {
                        caselladitesto.Text = string.Empty;
                        caselladitesto.FontFamily = defaultfont;
                        caselladitesto.FontStyle = defaultfontstyle;
                        caselladitesto.Foreground = defaultfontcolor;
                    }
                    break;
                // lunghezzaIntero counts digits only, so a sign does not use up a digit: with
                // CifreIntere 3, "-12" still takes one more digit.
                case TipoTexbox.Intero:
                case TipoTexbox.Byte:
                case TipoTexbox.Short:
                    if (CifreIntere > 0)
                    {
                        if (lunghezzaIntero(caselladitesto) >= CifreIntere)
                        {
                            if (e.Key != Key.Enter)
                            {
                                e.Handled = true;
                                return;
                            }
                        }
                    }
                    break;
                // With a comma present, a second separator is blocked. Right of the comma, a key
                // is blocked once CifreDecimali digits are there, as in "12,34" with 2 decimals.
                // Left of it, a key is blocked once the comma sits at index CifreIntere or later.
                // Without a comma, a key is blocked once the digit count reaches CifreIntere.
                case TipoTexbox.Decimale:
                    int indicedecimali = t.Text.IndexOf(",");
                    if (e.Key == Key.OemComma || e.Key == Key.OemPeriod || e.Key == Key.Decimal )
                    {
                        if (indicedecimali >= 0)
                            e.Handled = true;
                    }
                    else
                    {
                        if (indicedecimali >= 0)
                        {
                            if (t.SelectionStart > indicedecimali)
                            {
                                if (CifreDecimali > 0)
                                {
                                    if ((t.Text.Length - indicedecimali) > CifreDecimali)
                                        e.Handled = true;
                                }
                            }
                            else
                            {
                                if (CifreIntere > 0)
                                {
                                    if (indicedecimali > CifreIntere - 1)
                                        e.Handled = true;
                                }
                            }
                        }
                        else
                        {
                            if (CifreIntere > 0)
                            {
                                if (lunghezzaIntero(caselladitesto) >= CifreIntere)
                                {
                                    e.Handled = true;
                                }
                            }
                        }
                    }
                    t.SelectionStart = index;
                    break;
                // Once a '/' sits at index 2 or later, keys with the caret at or before it are
                // blocked, which locks the day part. Otherwise, a full 10-character text blocks
                // further keys. Without any '/' there is no limit here.
                case TipoTexbox.Data:
                    if (t.Text == maskdata)
                        t.Text = "";
                    t.SelectionStart = index;
                    biindex = t.Text.IndexOf('/');
                    if (biindex >= 0)
                    {
                        if (t.SelectionStart <= biindex && biindex >= 2)
                            e.Handled = true;
                        else
                        {
                            if (t.SelectionStart <= biindex && biindex >= 4)
                                e.Handled = true;
                            else
                            {
                                if (t.Text.Length == 10)
                                    e.Handled = true;
                            }
                        }
                    }
                    break;
                // Ora follows the same rule with ':' and a 5-character limit, with F3 excepted.
                case TipoTexbox.Ora:
                    if (t.Text == maskora)
                        t.Text = "";
                    t.SelectionStart = index;
                    biindex3 = t.Text.IndexOf(':');
                    if (biindex3 >= 0)
                    {
                        if (t.SelectionStart <= biindex3 && biindex3 >= 2)
                            e.Handled = true;
                        else
                            if (t.Text.Length == 5 && e.Key != Key.F3)
                                e.Handled = true;
                    }
                    break;
            }
        }

        /// <summary>
        /// Returns false for keys whose numeric Key value falls in the first two ranges, or in the
        /// third while NumberLock is on, and true for any other key.
        /// </summary>
        private bool CarattereSpeciale(Key key)
        {
            int valore = (int)key;
            if (valore >= 34 && valore <= 43 ||
                valore >= 44 && valore <= 69 ||
                valore >= 74 && valore <= 83 && Console.NumberLock == true )
            {
                return false;
            }
            return true;
        }


        /// <summary>
        /// Toggles a leading sign. An empty box gets the sign alone; text starting with a digit
        /// gets the sign in front, so "12" with '-' becomes "-12"; text starting with the same sign
        /// loses it, so "-12" with '-' becomes "12". A different sign, such as '+' on "-12",
        /// changes nothing. The caret shifts so that it stays on the same digit.
        /// </summary>
        void GestisciSegno(char caratteredainserire, System.Windows.Controls.TextBox t)
        {
            if(string.IsNullOrEmpty(t.Text))
            {
                t.Text=caratteredainserire.ToString();
                t.SelectionStart = 1;
            }
            else
            {
                int inde = t.SelectionStart;
                char first = t.Text[0];
                if (Char.IsDigit(first))
                {
                    t.Text = caratteredainserire.ToString() + t.Text;
                    t.SelectionStart = inde + 1;
                }
                else 
                if(first==caratteredainserire)
                {
                    t.Text = t.Text.Substring(1);
                    if(inde>0)
                        t.SelectionStart = inde - 1;
                }
            }

        }
        /// <summary>
        /// Counts the ASCII digits anywhere in the text and ignores signs and separators, so
        /// "-1,25" counts 3.
        /// </summary>
        private int lunghezzaIntero(System.Windows.Controls.TextBox t)
        {
            int length;
            if (string.IsNullOrEmpty(t.Text))
                length= 0;
            else
            {
                MatchCollection matches = Regex.Matches(t.Text, "[0-9]");
                StringBuilder trovati = new StringBuilder();
                foreach (Match m in matches)
                {
                    trovati.Append(m.Value);
                }

                length = trovati.Length;
            }
            return length;
        }

        /// <summary>
        /// Replaces the selection with clipboard text, cut to the room left under LunghezzaMax. For
        /// example, with LunghezzaMax 10 and six characters of which two are selected, the room is
        /// 6, so an 8-character clipboard text is cut to its first 6. The text is set directly, so
        /// the PreviewTextInput and KeyDown filters never see it.
        /// </summary>
        void OnPaste(object sender, ExecutedRoutedEventArgs e)
        {
            string testocopiato = System.Windows.Clipboard.GetText();
            if (LunghezzaMax > 0)
            {
                int deltesto = caselladitesto.Text.Length - caselladitesto.SelectionLength;
                int maxinserimento = LunghezzaMax - deltesto;
                if(testocopiato.Length>maxinserimento)
                {
                    testocopiato = testocopiato.Substring(0, maxinserimento);
                }

            }
            int index = caselladitesto.SelectionStart;
            caselladitesto.Text = caselladitesto.Text.Substring(0, index) + testocopiato + caselladitesto.Text.Substring(index + caselladitesto.SelectionLength);
            caselladitesto.SelectionStart = index + testocopiato.Length;
        }
        /// <summary>
        /// Paste is always enabled and handled here, whatever the inner box's own paste state is.
        /// </summary>
        static void CanPaste(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }
        private void caselladitesto_PreviewTextInput(object sender, TextCompositionEventArgs e)
        {
            // "0" skips CarattereValido, so zero can always be typed and bridator comma or sign
            // handling never runs.
            if (e.Text == "0")
                return;
            // Only the first character of the input is checked, and the whole input is blocked
            // when CarattereValido returns true.
            char uno = e.Text.ToCharArray()[0];

            e.Handled = CarattereValido(uno, caselladitesto);
        }

        /// <summary>
        /// Stops Back from deleting the comma of a full Decimale value. With CifreIntere 5 and
        /// CifreDecimali 2, "12345,67" has 8 characters, so Back with the caret just right of the
        /// comma is blocked; removing the comma would join seven digits with no separator. The
        /// Key.Cancel branch applies the same rule with the caret just left of the comma.
        /// </summary>
        void caselladitesto_PreviewKeyDown(object sender, KeyEventArgs e)
        {
            System.Windows.Controls.TextBox t = (System.Windows.Controls.TextBox)sender;
            int index = t.SelectionStart;
            if(tipo==TipoTexbox.Decimale)
            {
                if(e.Key==Key.Cancel)
                {
                    int indexcomma=t.Text.IndexOf(',');
                    if(t.SelectionStart==indexcomma)
                    {
                        if (t.Text.Length - 1 == (CifreDecimali+CifreIntere))
                        {
                            e.Handled = true;
                            t.SelectionStart = index;
                        }
                    }
                }
                if (e.Key == Key.Back)
                {
                    int indexcomma = t.Text.IndexOf(',');
                    if (t.SelectionStart == (indexcomma+1))
                    {
                        if (t.Text.Length - 1 == (CifreDecimali + CifreIntere))
                        {
                            e.Handled = true;
                            t.SelectionStart = index;
                        }
                    }
                }

            }
        }
        /// <summary>
        /// Sets fixed widths once the template is applied. Data is 90 wide, or 110 with room for
        /// the day stepper, whose range of -1000 to 1000 is wired here. Ora is 59 wide with a
        /// 44-wide box, and other types give the inner box the control's width.
        /// </summary>
        public override void OnApplyTemplate()
        {
            base.OnApplyTemplate();
            switch (Tipo)
            {
                case TipoTexbox.Data:
                    if (!ScrollDataVisible)
                    {
                        this.Width = 90;
                        scrollOra.Visibility = Visibility.Collapsed;
                        caselladitesto.Width = 70;
                    }
                    else
                    {
                        this.Width = 110;
                        scrollOra.Visibility = Visibility.Visible;
                        scrollOra.Scroll += scrollOra_Scroll;
                        scrollOra.Minimum = -1000;
                        scrollOra.Maximum = 1000;
                        scrollOra.Value = 1;
                        caselladitesto.Width = 70;
                    }
                    break;
                case TipoTexbox.Ora:
                    this.Width = 59;
                    if(IsEnabled)
                        scrollOra.Visibility = getOraVisible();
                    caselladitesto.Width = 44;
                    break;
                default:
                    caselladitesto.Width = this.Width;
                    break;
            }
        }
        /// <summary>
        /// Re-applies the fixed widths after each size change and makes the inner box follow the
        /// control's height. Numeric types are right-aligned here, which replaces any alignment set
        /// through TextAlignment or Allinea on each size change.
        /// </summary>
        protected override void OnRenderSizeChanged(SizeChangedInfo sizeInfo)
        {
            base.OnRenderSizeChanged(sizeInfo);
            switch (Tipo)
            {
                case TipoTexbox.Data:
                    if (!ScrollDataVisible)
                        this.Width = 90;
                    else
                        this.Width = 110;
                    caselladitesto.Width = 70;
                    break;
                case TipoTexbox.Ora:
                    this.Width = 59;
                    scrollOra.Visibility = getOraVisible();
                    caselladitesto.Width = 44;
                    break;
                default:
                    caselladitesto.Width = this.Width;
                    break;
            }
            caselladitesto.Height = this.Height;
            if (Tipo == TipoTexbox.Intero ||
                Tipo == TipoTexbox.Decimale ||
                Tipo == TipoTexbox.Byte ||
                Tipo == TipoTexbox.Short)
                caselladitesto.TextAlignment = TextAlignment.Right;
        }

        /// <summary>
        /// disegna runs on every render, so widths are applied even when settings arrive after
        /// construction. A derived Width is computed only while Width is still NaN, so the first
        /// computed value stays.
        /// </summary>
        protected override void OnRender(DrawingContext drawingContext)
        {
            base.OnRender(drawingContext);
            disegna();
        }
        /// <summary>
        /// Data and Ora get fixed sizes. When Width is unset, the other types pass a character
        /// count to DimensioneCarettere.Calcola: LunghezzaMax for Standard, CifreIntere plus a sign
        /// character for integers, and for Decimale the integer digits, sign, decimals and one for
        /// the comma. For example, Decimale with 5 and 2 digits and ConsentiSegno passes 9.
        /// </summary>
        private void disegna()
        {
            int valoremodifica = 0;
            if ((Tipo == TipoTexbox.Intero ||
                Tipo == TipoTexbox.Decimale ||
                Tipo == TipoTexbox.Byte ||
                Tipo == TipoTexbox.Short) && ConsentiSegno)
                valoremodifica = 1;
            switch(Tipo)
            {
                case TipoTexbox.Data:
                    if (!ScrollDataVisible)
                    {
                        this.Width = 90;
                        scrollOra.Visibility = Visibility.Collapsed;
                    }
                    else
                    {
                        this.Width = 110;
                        scrollOra.Visibility = Visibility.Visible;
                    }
                    caselladitesto.Width = 70;
                    break;
                case TipoTexbox.Ora:
                    this.Width = 59;
                    caselladitesto.Width = 44;
                    scrollOra.Visibility = getOraVisible();
                    break;
                case TipoTexbox.Standard:
                    if (double.IsNaN(this.Width) && LunghezzaMax > 0)
                    {

                        this.Width = DimensioneCarettere.Calcola(LunghezzaMax);
                    }
                    caselladitesto.Width = this.Width;
                    break;
                case TipoTexbox.Intero:
                case TipoTexbox.Byte:
                case TipoTexbox.Short:
                    if (double.IsNaN(this.Width) && CifreIntere > 0)
                    {
                        this.Width = DimensioneCarettere.Calcola(CifreIntere + valoremodifica);
                    }
                    caselladitesto.Width = this.Width;
                    break;
                case TipoTexbox.Decimale:
                    if (double.IsNaN(this.Width) && (CifreDecimali > 0 || CifreIntere > 0))
                    {
                        this.Width = DimensioneCarettere.Calcola(CifreIntere + valoremodifica + CifreDecimali + 1);
                    }
                    caselladitesto.Width = this.Width;
                    break;
            }

        }
        /// <summary>
        /// Rebuilds the calendar contents from Text and opens the popup anchored to the inner box.
        /// </summary>
        private void AttivaCalendario()
        {
            popupCalendario.Child = CreaCalendario();
            popupCalendario.PlacementTarget = caselladitesto;
            popupCalendario.IsOpen = true;
        }

        /// <summary>
        /// Builds the panel once, and on every call syncs the calendar to Text. The current date is
        /// selected and shown, after removing a blackout range that starts on it, because a
        /// blacked-out date cannot be selected. With no value, the selection is cleared and, if
        /// MeseCalendario is set, that month is shown.
        /// </summary>
        private System.Windows.Controls.StackPanel CreaCalendario()
        {
            if (stackcalendario == null)
            {
                stackcalendario = new System.Windows.Controls.StackPanel();
                stackcalendario.Orientation = Orientation.Vertical;
                stackcalendario.Children.Add(calendario);
                stackcalendario.Width = calendario.Width;
                stackcalendario.Background = Brushes.White;
                Button oggi = new Button();
                oggi.Width = calendario.Width;
                oggi.Height = 24;
                oggi.Content = "Vai a oggi";
                oggi.HorizontalAlignment = HorizontalAlignment.Stretch;
                oggi.Click += VaiAOggi;
                stackcalendario.Children.Add(oggi);

            }
            // For Data, Text reads as a date string, so it is parsed back here. A string that
            // fails to parse leaves dt at MinValue.
            if (Text != null)
            {
                DateTime dt;
                DateTime.TryParse(Text.ToString(), out dt);
                if(calendario.BlackoutDates.Contains(dt))
                {
                    CalendarDateRange cdr = calendario.BlackoutDates.FirstOrDefault(x => x.Start == dt);
                    if (cdr != null)
                        calendario.BlackoutDates.Remove(cdr);
                    calendario.BlackoutDates.Remove(new CalendarDateRange(dt));
                }
                calendario.SelectedDate = dt;
                calendario.DisplayDate = calendario.SelectedDate.Value;
            }
            else
            {
                calendario.SelectedDate = null;
                if (mesecalendario != 0)
                {
                    if (annocalendario != 0)
                        calendario.DisplayDate = new DateTime(annocalendario, mesecalendario, 1);
                    else
                        calendario.DisplayDate = new DateTime(DateTime.Now.Year, mesecalendario, 1);
                }
            }
            calendario.DisplayMode = CalendarMode.Month;
            return stackcalendario;
        }
        /// <summary>
        /// Only moves the displayed month to DataOdierna or today; the selection and Text stay
        /// unchanged.
        /// </summary>
        private void VaiAOggi(object sender, RoutedEventArgs e)
        {
            DateTime? oggi= DataOdierna;
            if (!oggi.HasValue)
                oggi = DateTime.Now.Date;
            calendario.DisplayDate = oggi.Value;
        }



        /// <summary>
        /// A pick writes the date through the Text setter, closes the popup and returns focus to
        /// the inner box. It also runs when CreaCalendario sets a different SelectedDate, writing
        /// that date back before AttivaCalendario opens the popup.
        /// </summary>
        private void calendario_SelectedDatesChanged(object sender, SelectionChangedEventArgs e)
        {
            Text=calendario.SelectedDate;
            popupCalendario.IsOpen = false;
            caselladitesto.Focus();
        }

        /// <summary>
        /// Toggles the popup. A click is ignored while the control is disabled through its own
        /// IsEnabled property.
        /// </summary>
        private void btnCalendario_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (!IsEnabled)
                return;
            if (popupCalendario.IsOpen)
                popupCalendario.IsOpen = false;
            else
            {
                AttivaCalendario();
                calendario.DisplayMode = CalendarMode.Month;
                calendario.Focus();
            }
        }

        /// <summary>
        /// Steps the value with the spin bar: SmallIncrement moves forward and any other scroll
        /// type moves back. Data moves one day. Ora moves 30 minutes and wraps, so 00:15 stepped
        /// back becomes 24:15 minus 30 minutes, which is 23:45, and the bar value jumps to 47.
        /// </summary>
        private void scrollOra_Scroll(object sender, ScrollEventArgs e)
        {
            DateTime dt;
            TimeSpan ts;
            switch (Tipo)
            {
                case TipoTexbox.Standard:
                    break;
                case TipoTexbox.Data:
                    if (Text == null)
                        return;
                    if (DateTime.TryParse(Text.ToString(), out dt))
                    {
                        if (e.ScrollEventType == ScrollEventType.SmallIncrement)
                            SetValue(TextProperty, dt.AddDays(1));
                        else
                            SetValue(TextProperty, dt.AddDays(-1));
                    }
                    break;
                case TipoTexbox.Ora:
                    if (Text == null)
                        ts = new TimeSpan();
                    else
                        ts = (TimeSpan)Text;
                    if (e.ScrollEventType == ScrollEventType.SmallIncrement)
                    {
                        // Upward wrap: above 23:30 the hours are dropped first, so 23:45 stepped
                        // up becomes 0:45 plus 30 minutes, which is 01:15, and the bar value is
                        // reset to 1.
                        if (ts.Hours == 23 && ts.Minutes > 30)
                        {
                            ts = new TimeSpan(0, ts.Minutes, 0);
                            scrollOra.Value = 1;
                        }
                        SetValue(TextProperty, ts.Add(new TimeSpan(0, 30, 0)));
                    }
                    else
                    {
                        if (ts.Hours == 0 && ts.Minutes <= 30)
                        {
                            ts = new TimeSpan(24, ts.Minutes, 0);
                            scrollOra.Value = 47;
                        }
                        SetValue(TextProperty, ts.Subtract(new TimeSpan(0, 30, 0)));
                    }
                    // Rereads the stored time after coercion; a result in the first half hour
                    // moves the bar value up by one.
                    if (Text == null)
                        ts = new TimeSpan();
                    else
                        ts = (TimeSpan)Text;
                    if (ts.Hours == 0 && ts.Minutes <= 30)
                    {
                        scrollOra.Value = scrollOra.Value+1;
                    }
                    break;
                case TipoTexbox.Intero:
                    break;
                case TipoTexbox.Decimale:
                    break;
                case TipoTexbox.Byte:
                    break;
                case TipoTexbox.Short:
                    break;
            }
        }
        /// <summary>
        /// Maps a time to a scroll position of two steps per hour plus one, so 10:30 gives 21;
        /// minutes are ignored.
        /// </summary>
        private double calcolavaloreScroll(TimeSpan darestituire)
	    {
            double valore = ((double)darestituire.Hours * 2)+1;
		    return valore;
	    }
        /// <summary>
        /// Hidden, unlike Collapsed, keeps the bar's space in the layout while the control is
        /// disabled.
        /// </summary>
        private Visibility getOraVisible()
        {
            return IsEnabled ? Visibility.Visible : Visibility.Hidden;
        }
        /// <summary>
        /// Reads the routed-event handler list through non-public UIElement members using
        /// reflection. Despite bridator name, it works for any routed event passed in.
        /// </summary>
        public static RoutedEventHandlerInfo[] GetLostFocusEvents(UIElement element, RoutedEvent routedEvent)
        {
            PropertyInfo eventHandlersStoreProperty = typeof(UIElement).GetProperty("EventHandlersStore", BindingFlags.NonPublic | BindingFlags.Instance);
            // EventHandlersStore is a non-public UIElement property read by name, so this depends
            // on WPF's internal members keeping that name and shape.
            object eventHandlersStore = eventHandlersStoreProperty.GetValue(element, null);
            MethodInfo getRoutedEventHandlers = eventHandlersStore.GetType().GetMethod("GetRoutedEventHandlers", BindingFlags.NonPublic | BindingFlags.Public | BindingFlags.Instance);
            RoutedEventHandlerInfo[] routedEventHandlers = getRoutedEventHandlers.Invoke(eventHandlersStore, new object[] { routedEvent }) as RoutedEventHandlerInfo[];
            return routedEventHandlers;
        }
        /// <summary>
        /// Saves and detaches every LostFocus and PreviewLostKeyboardFocus handler on the control,
        /// including the constructor's. As a result, lasciafocus does not run on focus loss until
        /// RegistraEvents puts the handlers back. Calling it twice before RegistraEvents overwrites
        /// the saved lists.
        /// </summary>
        public void ClearEvents()
        {
            eventilost = GetLostFocusEvents(this, LostFocusEvent);
            if (eventilost != null)
            {
                foreach (RoutedEventHandlerInfo handlerInfo in eventilost)
                    base.LostFocus -= (RoutedEventHandler)handlerInfo.Handler;
            }
            eventiprev = GetLostFocusEvents(this, PreviewLostKeyboardFocusEvent);
            if (eventiprev != null)
            {
                foreach (RoutedEventHandlerInfo handlerInfo in eventiprev)
                    base.PreviewLostKeyboardFocus -= (KeyboardFocusChangedEventHandler)handlerInfo.Handler;
            }
        }

        /// <summary>
        /// Reattaches the handlers saved by the last ClearEvents, in their saved order. Calling it
        /// without ClearEvents does nothing, and calling it twice attaches the handlers twice.
        /// </summary>
        public void RegistraEvents()
        {
            if (eventilost != null)
            {
                // Register all again
                foreach (RoutedEventHandlerInfo handlerInfo in eventilost)
                    base.LostFocus += (RoutedEventHandler)handlerInfo.Handler;
            }
            if (eventiprev != null)
            {
                // Register all again
                foreach (RoutedEventHandlerInfo handlerInfo in eventiprev)
                    base.PreviewLostKeyboardFocus += (KeyboardFocusChangedEventHandler)handlerInfo.Handler;
            }
        }
    }


    
}
