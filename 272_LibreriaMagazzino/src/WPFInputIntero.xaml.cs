/*
 * A modal WPF dialog that asks for an optional integer, binds to itself as DataContext, and passes
 * the allowed digit count to its input box when it loads. It also records its screen position so a
 * caller can reopen it in the same place through ImpostaMargini. ShowDialog hides the base bool
 * result and returns Valore instead, which Annulla clears to null and Esci keeps.
 */
using System.Windows;
using Libreria;
using GestioneAnagrafica;
using Microsoft.EntityFrameworkCore;
using System.ComponentModel;

namespace LibreriaMagazzino
{
    /// <summary>
    /// Interaction logic for WPFInputIntero.xaml
    /// </summary>
    public partial class WPFInputIntero : Window, INotifyPropertyChanged
    {
        private string desvalore;
        public string desValore
        {
            get { return desvalore; }
            set
            {
                desvalore = value;
                OnPropertyChanged(nameof(desValore));
            }
        }

        private int? valore;
        public int? Valore
        {
            get { return valore; }
            set
            {
                valore = value;
                OnPropertyChanged(nameof(Valore));
            }
        }

        private int cifreintere;
        public int CifreIntere
        {
            get { return cifreintere; }
            set
            {
                cifreintere = value;
                OnPropertyChanged(nameof(CifreIntere));
            }
        }

        public double MarginLeft { get; set; }
        public double MarginTop { get; set; }

        public WPFInputIntero()
        {
            InitializeComponent();

            DataContext = this;
        }

        public event PropertyChangedEventHandler PropertyChanged;

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // CifreIntere is handed to txtValore only here, on load, so it must be set before the
            // dialog is shown.
            txtValore.CifreIntere = CifreIntere;

            Margini();

            txtValore.Focus();
        }

        private void Margini()
        {
            MarginLeft = this.Left;
            MarginTop = this.Top;
        }

        public decimal? ShowDialog()
        {
            // The base call blocks until the window closes, after which Left and Top are re-read
            // and the int? value widens to decimal?.
            base.ShowDialog();

            Margini();

            return Valore;
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            // Clearing Valore makes ShowDialog return null, which tells cancel apart from Esci.
            Valore = null;

            Margini();

            this.Close();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        public void ImpostaMargini(double left, double top)
        {
            // A zero in either coordinate counts as no saved position, so (0, 150) is ignored and
            // the XAML startup location applies.
            if (left != 0 && top != 0)
            {
                this.WindowStartupLocation = WindowStartupLocation.Manual;
                MarginLeft = left;
                MarginTop = top;

                this.Left = MarginLeft;
                this.Top = MarginTop;
            }
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
    }
}
