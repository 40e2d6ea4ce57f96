/*
 * Modal prompt that asks for one value of a chosen kind (text, integer, decimal or date) and hands
 * it back typed. Every constructor calls CreaInputBox, which builds the TextBox, seeds the
 * matching Valore* property from the initial value and binds the box's Text to it. Valore then
 * reads or writes whichever of those properties the box's Tipo selects. The caller shows the
 * window with ShowDialog, which returns true when the Ok button closed it. The window width is
 * recomputed from the box and the title in Window_Loaded and OnRender.
 */
using System;
using System.ComponentModel;
using System.Data.Common;
using System.Runtime.CompilerServices;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Media;
using System.Windows.Shapes;
using Controlli.Command;
using Libreria;

namespace Controlli
{
    /// <summary>
    /// Logica di interazione per InputBox.xaml
    /// </summary>
    public partial class InputBox : Window
    {
        #region Proprietà

        #region VALORIBinding

        /// <summary>
        /// Created in CreaInputBox and placed in corpo; bridator Tipo decides which Valore property the
        /// dialog binds to.
        /// </summary>
        private TextBox tbvalore;

        /// <summary>
        /// Valore del textbox
        /// </summary>
        public TextBox TBvalore
        {
            get { return tbvalore; }
            set { tbvalore = value; OnPropertyChanged("TBvalore"); }
        }

        /// <summary>
        /// Valore di ritorno se l'input è di tipo intero
        /// </summary>
        private int valoreintero;
        public int ValoreIntero
        {
            get { return valoreintero; }
            set { valoreintero = value; OnPropertyChanged("ValoreIntero"); }
        }

        /// <summary>
        /// Valore di ritorno se l'input è di tipo decimale
        /// </summary>
        private decimal valoredecimale;
        public decimal ValoreDecimale
        {
            get { return valoredecimale; }
            set { valoredecimale = value; OnPropertyChanged("ValoreDecimale"); }
        }

        /// <summary>
        /// Valore di ritorno se l'input è di tipo stringa
        /// </summary>
        private string valorestringa;
        public string ValoreStringa
        {
            get { return valorestringa; }
            set { valorestringa = value; OnPropertyChanged("ValoreStringa"); }
        }

        /// <summary>
        /// Valore di ritorno se l'input è di tipo data
        /// </summary>
        private DateTime valoredata;
        public DateTime ValoreData
        {
            get { return valoredata; }
            set { valoredata = value; OnPropertyChanged("ValoreData"); }
        }
        #endregion

        /// <summary>
        /// Proprietà che restituisce il valore in base all'istanza creata. Viene impostata di conseguenza anche la TBvalore
        /// </summary>
        private object valore;
        public object Valore
        {
            get
            {
                // Reads the property that matches the kind chosen at construction; Ora and any
                // other unlisted kind give null. The result is also stored in valore.
                switch (TBvalore.Tipo)
                {
                    case TipoTexbox.Standard:
                        valore = ValoreStringa;
                        break;
                    case TipoTexbox.Data:
                        valore = ValoreData;
                        break;
                    case TipoTexbox.Intero:
                        valore = ValoreIntero;
                        break;
                    case TipoTexbox.Decimale:
                        valore = ValoreDecimale;
                        break;
                    default:
                        valore = null;
                        break;
                }

                return valore;
            }
            set
            {
                valore = value;

                // Writing routes the value to the matching typed property and copies it into the
                // box's Text. For Ora only valore is stored.
                switch (TBvalore.Tipo)
                {
                    case TipoTexbox.Standard:
                        // Any object becomes its ToString text and null becomes an empty string,
                        // so ValoreStringa is never null after this.
                        ValoreStringa = valore == null ? string.Empty : valore.ToString();
                        TBvalore.Text = ValoreStringa;
                        break;
                    case TipoTexbox.Intero:
                        // Only a boxed int survives this cast. A long, a string such as "5" or
                        // null all reach ToInt as null.
                        var valoreintero = valore as int?;

                        ValoreIntero = FunzioniNumeriche.ToInt(valoreintero);
                        TBvalore.Text = ValoreIntero;
                        break;
                    case TipoTexbox.Decimale:
                        var valoredecimale = valore as decimal?;

                        ValoreDecimale = FunzioniNumeriche.ToDecimal(valoredecimale);
                        TBvalore.Text = ValoreDecimale;
                        break;
                    case TipoTexbox.Data:
                        var valoredata = valore as DateTime?;

                        // A value that is not a DateTime, including null, is stored as
                        // DateTime.MinValue.
                        ValoreData = valoredata == null ? DateTime.MinValue : valoredata.Value;
                        TBvalore.Text = ValoreData;
                        break;
                }

                UpdateLayout();
                OnPropertyChanged("Valore");
            }
        }
        /// <summary>
        /// Left of the window, recorded in ShowDialog after it closes; Window_Loaded places a wider
        /// window relative to it. It stays 0 until a first dialog closes.
        /// </summary>
        private double posleft;
        private int lunghezzamax = 80;

        #endregion Fine Proprietà

        #region Comandi

        public DelegateCommand OkCommand { get; private set; }

        #endregion
        /// <summary>
        /// Evento al variare delle proprietà
        /// </summary>
        /// 
        public event PropertyChangedEventHandler PropertyChanged = delegate { };

        #region Costruttori

        /// <summary>
        /// All constructors delegate to CreaInputBox. When omitted, the initial value is null and
        /// the kind is Standard. The maximum length is 80 when no kind is given and 0 when one is,
        /// and decimals are 0.
        /// </summary>
        public InputBox(string Titolo) { CreaInputBox(null, Titolo, TipoTexbox.Standard, typeof(string), 80, 0); }

        public InputBox(string Titolo, object valore) { CreaInputBox(valore, Titolo, TipoTexbox.Standard, typeof(string), 80, 0); }

        public InputBox(string Titolo, object valore, int lunghezzamax) { CreaInputBox(valore, Titolo, TipoTexbox.Standard, typeof(string), lunghezzamax, 0); }

        public InputBox(string Titolo, object valore, TipoTexbox tipo, int lunghezzamax) { CreaInputBox(valore, Titolo, tipo, gettipo(tipo), lunghezzamax, 0); }

        public InputBox(string Titolo, object valore, TipoTexbox tipo, int lunghezzamax, int cifredecimali) { CreaInputBox(valore, Titolo, tipo, gettipo(tipo), lunghezzamax, cifredecimali); }

        public InputBox(string Titolo, int lunghezzamax) { CreaInputBox(null, Titolo, TipoTexbox.Standard, typeof(string), lunghezzamax, 0); }

        public InputBox(string Titolo, TipoTexbox tipo, int lunghezzamax) { CreaInputBox(null, Titolo, tipo, gettipo(tipo), lunghezzamax, 0); }

        public InputBox(string Titolo, TipoTexbox tipo) { CreaInputBox(null, Titolo, tipo, gettipo(tipo), 0, 0); }

        public InputBox(string Titolo, TipoTexbox tipo, int lunghezzamax, int cifredecimali) { CreaInputBox(null, Titolo, tipo, gettipo(tipo), lunghezzamax, cifredecimali); }

        public InputBox(string Titolo, object valore, TipoTexbox tipo) { CreaInputBox(valore, Titolo, tipo, gettipo(tipo), 0, 0); }

        /// <summary>
        /// Maps the textbox kind to bridator CLR type; Ora maps to TimeSpan, and an unlisted kind maps
        /// to null.
        /// </summary>
        private static Type gettipo(TipoTexbox tipo)
        {
            Type tipodato = null;

            switch (tipo)
            {
                case TipoTexbox.Data:
                    tipodato = typeof(DateTime);
                    break;
                case TipoTexbox.Standard:
                    tipodato = typeof(string);
                    break;
                case TipoTexbox.Intero:
                    tipodato = typeof(int);
                    break;
                case TipoTexbox.Decimale:
                    tipodato = typeof(decimal);
                    break;
                case TipoTexbox.Ora:
                    tipodato = typeof(TimeSpan);
                    break;
            }
            return tipodato;
        }

        #endregion Fine costruttori

        #region Metodi

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            // Setting false here makes ShowDialog below return false.
            DialogResult = false;
            Close();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {

            // Setting true here makes ShowDialog below return true; the caller then reads Valore.
            DialogResult = true;
            Close();
        }
        /// <summary>
        /// Builds the dialog for one kind, taking the box's limits, the initial typed value and the
        /// binding path from tipo.
        /// </summary>
        private void CreaInputBox(object valore, string Intestazione, TipoTexbox tipo, Type TipoRestituito, int lunghezzamax, int cifredecimali)
        {
            // InitializeComponent must run first because it creates the corpo panel that receives
            // the box below.
            InitializeComponent();
            Title = Intestazione;

            TBvalore = new TextBox();
            // Tipo is set before anything reads Valore, since both its getter and setter switch on
            // it.
            TBvalore.Tipo = tipo;
            TBvalore.Margin = new Thickness(10, 12, 0, 0);
            TBvalore.VerticalAlignment = VerticalAlignment.Top;
            TBvalore.HorizontalAlignment = HorizontalAlignment.Left;
            TBvalore.BindingForzato = true;

            corpo.Children.Add(TBvalore);

            // Text is bound to this window's own typed properties. Conversion uses the thread
            // culture with a comma as decimal separator, so 3,5 reads as 3.5 for a decimal.
            Binding ValoreBinding = new Binding();
            ValoreBinding.ConverterCulture = Thread.CurrentThread.CurrentCulture;
            ValoreBinding.ConverterCulture.NumberFormat.NumberDecimalSeparator = ",";
            ValoreBinding.Source = this;

            // Defaults of 6 integer and 2 decimal digits hold unless the kind below overrides
            // them. For Intero and Decimale, lunghezzamax counts integer digits, not characters.
            TBvalore.CifreDecimali = 2;
            TBvalore.CifreIntere = 6;

            // Ora sets no path, so bridator binding targets the InputBox object itself.
            switch (tipo)
            {
                case TipoTexbox.Standard:
                    TBvalore.LunghezzaMax = lunghezzamax;
                    // The initial value is seeded into the typed property before the binding
                    // exists, so the box shows it once SetBinding runs.
                    ValoreStringa = valore == null ? string.Empty : valore.ToString();
                    ValoreBinding.Path = new PropertyPath("ValoreStringa");
                    break;
                case TipoTexbox.Intero:
                    TBvalore.CifreIntere = lunghezzamax;

                    var valoreintero = valore as int?;

                    ValoreIntero = FunzioniNumeriche.ToInt(valoreintero);
                    ValoreBinding.Path = new PropertyPath("ValoreIntero");
                    break;
                case TipoTexbox.Decimale:
                    TBvalore.CifreIntere = lunghezzamax;
                    TBvalore.CifreDecimali = cifredecimali;

                    var valoredecimale = valore as decimal?;

                    ValoreDecimale = FunzioniNumeriche.ToDecimal(valoredecimale);
                    ValoreBinding.Path = new PropertyPath("ValoreDecimale");
                    break;
                case TipoTexbox.Data:

                    // A date box is limited to 10 characters whatever lunghezzamax says. A missing
                    // or non-date value starts as DateTime.MinValue.
                    TBvalore.LunghezzaMax = 10;

                    var valoredata = valore as DateTime?;

                    ValoreData = valoredata == null ? DateTime.MinValue : valoredata.Value;
                    ValoreBinding.Path = new PropertyPath("ValoreData");
                    break;
            }

            // The typed property is updated when the box loses focus, not on each keystroke.
            ValoreBinding.UpdateSourceTrigger = UpdateSourceTrigger.LostFocus;
            TBvalore.SetBinding(TextBox.TextProperty, ValoreBinding);

            TBvalore.Focus();

            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        /// <summary>
        /// Hides Window.ShowDialog to return a plain bool. It blocks until the window closes, then
        /// stores Left for the next Window_Loaded and returns the result set by the Ok or Annulla
        /// handler.
        /// </summary>
        public new bool ShowDialog()
        {
            base.ShowDialog();

            posleft = Left;
            return DialogResult.Value;
        }

        protected override void OnRender(DrawingContext drawingContext)
        {
            // Width is the larger of the box width plus 40 and the title length times 8.75. A
            // 40-character title gives 350 against 240 for a 200-wide box, so 350 wins.
            double dimtextbox = tbvalore.Width + 40;
            double dimtitolo = Title.Length * 8.75; //larghezza media del titolo

            double largfinestra = dimtitolo > dimtextbox ? dimtitolo : dimtextbox;

            // The result is held between 200 and 1300.
            if (largfinestra <= 200) largfinestra = 200;
            if (largfinestra > 1300) largfinestra = 1300;

            Width = largfinestra;

            // A window wider than 200 is centred on the primary screen: on a 1920 screen a
            // 350-wide window gets Left 785.
            if (Width <= 200) Width = 200; else Left = (SystemParameters.PrimaryScreenWidth - (double)GetValue(WidthProperty)) / 2; ;
        }

        /// <summary>
        /// Raises PropertyChanged for the named property. The event starts with an empty delegate,
        /// so the check always passes.
        /// </summary>
        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // On load the width follows the box plus 24 and is kept at least 200. A wider window
            // is moved left of posleft by half the extra width; for example, width 324 moves it 62
            // to the left.
            Width = tbvalore.Width + 24;
            if (Width <= 200) Width = 200; else Left = posleft - (int)((Width - 200) / 2);
        }

        #endregion Fine Metodi
    }
}
