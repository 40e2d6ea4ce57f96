/*
 * A window that shows a credit record bound through DataContext = this. FidoCorrente raises
 * PropertyChanged so its bindings refresh. On load the residual box turns red when the residual is
 * negative, and OK just closes.
 */
using System.ComponentModel;
using System.Timers;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Resources;
using Controlli;
using Libreria;
using Libreria.DataContext;
using LibreriaMagazzino.Model;


namespace LibreriaMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFFido.xaml
    /// </summary>
    public partial class WPFFido : Window, INotifyPropertyChanged
    {
        private Fido fidocorrente;

        public event PropertyChangedEventHandler PropertyChanged;
        public Fido FidoCorrente
        {
            get
            {
                return fidocorrente;
            }
            set
            {
                fidocorrente = value;
                OnPropertyChanged("FidoCorrente");
            }
        }



        /// <summary>
        /// This constructor skips InitializeComponent, so no XAML content or handlers load and
        /// FidoCorrente stays null.
        /// </summary>
        public WPFFido()
        {
            
        }

        public WPFFido(Fido fido)
        {
            InitializeComponent();

            // DataContext is set before FidoCorrente is assigned; the bindings still get the
            // record because the setter raises PropertyChanged.
            DataContext = this;

            FidoCorrente = new Fido();

            FidoCorrente = fido;
            


        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Only a residual below zero turns red; zero keeps the default background.
            if (FidoCorrente.FidoResiduo < 0)
            {
                txtResiduo.Background = System.Windows.Media.Brushes.Red;
            }
            
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {



            this.Close();

        }
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
    }
}
