/*
 * Bank branch picker. The constructor loads the branches into a GestioneAnagraficaVVM, and the
 * jump-to button asks the model for the filtered list. Double-click or the select button stores
 * the highlighted branch and closes the window. ShowDialog returns that branch, or null when the
 * window is closed with Esci.
 */
using System.Windows.Input;
using System.Windows;
using GestioneAnagrafica.VVModel;
using GestioneAnagrafica.Model;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per WPFRicercaBanca.xaml
    /// </summary>
    public partial class WPFRicercaBanca : Window
    {
        GestioneAnagraficaVVM model;
        Model.Filiali? filialeselezionata = null;
        public WPFRicercaBanca()
        {
            InitializeComponent();
            model = new GestioneAnagraficaVVM();
            DataContext = model;
            model.GetFiliali();
        }
        public Model.Filiali? ShowDialog()
        {
            base.ShowDialog();
            return filialeselezionata;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
        /// <summary>
        /// Neither selects nor scrolls; it only calls GetFilialiFiltrate on the model.
        /// </summary>
        private void btnVaiA_Click(object sender, RoutedEventArgs e)
        {
            
            model.GetFilialiFiltrate();
           
        }
        private void lvwFiliali_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {          
                SelezionaFiliale();
        }
        private void btnSeleziona_Click(object sender, RoutedEventArgs e)
        {
            
                SelezionaFiliale();
           
        }
        /// <summary>
        /// Ignored when no row is selected, so the dialog stays open.
        /// </summary>
        private void SelezionaFiliale()
        {
            if (lvwFiliali.SelectedItem == null)
                return;
            filialeselezionata = lvwFiliali.SelectedItem as Model.Filiali;
            Close();
        }
    }
}
