/*
 * Code-behind for editing a single deposit. It binds to the shared view model and delegates adding
 * a holder and returning to the deposit list to it.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using MatrimoniEventi.VVModel;
using System.Windows;
using System.Windows.Controls;


namespace MatrimoniEventi
{
    /// <summary>
    /// Interaction logic for UCMatrimoniAccontiGestione.xaml
    /// </summary>
    public partial class UCMatrimoniAccontiGestione : UserControl
    {
        MatrimoniEventiVVM model;
        public UCMatrimoniAccontiGestione(MatrimoniEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void TextBox_GotFocus(object sender, RoutedEventArgs e)
        {
            // On entering the box, the amount is filled only while it is empty or zero and the
            // document has both a date and a nonzero number. This means an amount already typed is
            // never overwritten.
            if (model.AccontoCorrente.Importo.IsNullOrZero())
            {
                if (!model.AccontoCorrente.DataDocumento.IsNullOrZero() && model.AccontoCorrente.NumeroDocumento!=0)
                    model.SetImportoAcconto();

            }

        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiIntestatario();

        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.TornaAdAcconti();


        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {

           

        }

        private void cmbTipoAcconto_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
          
        }
    }
}
