/*
 * Dialog for choosing a package from the list it receives; its own ShowDialog returns the chosen
 * Pacchetto, or null when Annulla is pressed.
 */
using System.Collections.ObjectModel;
using Addebiti.VVModel;
using Addebiti.Model;

using System.Windows;
using System.Windows.Controls;



namespace Addebiti
    {
    /// <summary>
    /// Interaction logic for WPFAddebitiPacchetti.xaml
    /// </summary>
    public partial class WPFAddebitiPacchetti : Window
        {
        Pacchetti pacchetto;


        public Pacchetti Pacchetto
            {
            get { return pacchetto; }
            set { pacchetto = value; }
            }

        ObservableCollection<Pacchetti> listapacchetti;

        public ObservableCollection<Pacchetti> ListaPacchetti
            {
            get { return listapacchetti; }
            set { listapacchetti = value; }
            }



        
        public WPFAddebitiPacchetti(ObservableCollection<Pacchetti> listapacchetti)
            {
            // The list is assigned before DataContext is set, and the properties raise no change
            // notifications, so bindings only see the values present at that moment.
            ListaPacchetti = listapacchetti;
            InitializeComponent();

            this.DataContext = this;
            }


        /// <summary>
        /// Hides Window.ShowDialog so the caller gets the package instead of a nullable bool; OK
        /// leaves Pacchetto as it is.
        /// </summary>
        public new Pacchetti ShowDialog()
            {
            base.ShowDialog();
            return Pacchetto;
            }

        private void btnOk_Click(object sender, RoutedEventArgs e)
            {
            this.Close();
            }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
            {
            pacchetto = null;
            this.Close();
            }

 
        private void Window_Loaded(object sender, RoutedEventArgs e)
            {
            // Reads the first item by index, so the list must hold at least one package.
            cmbPacchetti.SelectedItem = cmbPacchetti.Items[0];
            cmbPacchetti.Focus();
            }

        }
    }
