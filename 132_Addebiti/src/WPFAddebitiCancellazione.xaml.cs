/*
 * Confirms deletion of a set of charges. It keeps its own copy of the list it is given and, on OK,
 * closes and calls CancellazioneAddebito on the model once for each charge in that copy. Annulla
 * closes without deleting, and focus starts in txtMotivo.
 */
using System.Collections.ObjectModel;
using Addebiti.VVModel;
using Addebiti.Model;

using System.Windows;
using System.Windows.Controls;



namespace Addebiti
    {
    /// <summary>
    /// Interaction logic for WPFAddebitiCancellazione.xaml
    /// </summary>
    public partial class WPFAddebitiCancellazione : Window
        {
        private AddebitiVVM model = null;
        public ObservableCollection<Addebiti.Model.Addebiti> listadacancellare { get; set; }


        public WPFAddebitiCancellazione()
            {
            InitializeComponent();
            }
        public WPFAddebitiCancellazione(AddebitiVVM model, ObservableCollection<Addebiti.Model.Addebiti> lista)
            {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Because the charges are copied into a new collection, the loop in btnOk_Click is not
            // disturbed if the model removes charges from the caller's list while deleting.
            listadacancellare = new ObservableCollection<Addebiti.Model.Addebiti>(lista);
            }
 

        private void btnOk_Click(object sender, RoutedEventArgs e)
            {
            this.Close();

            foreach (Addebiti.Model.Addebiti a in listadacancellare)
                {
                model.CancellazioneAddebito(a);
                }

            }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
            {
            this.Close();
            }

        private void Window_Loaded(object sender, RoutedEventArgs e)
            {
            txtMotivo.Focus();
            }
        }
    }
