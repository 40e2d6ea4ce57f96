/*
 * Passes user events from the UCLibroUnico view to LibroUnicoVVM, which is also the control's
 * binding source. On load it fills the registry selections. After that, each choice reloads the
 * next list: the first combo reloads companies, a company reloads activities, and an activity
 * reloads payslip types and then employees.
 */
using System.Windows;
using System.Windows.Controls;
using LibroUnico.VVModel;
using Libreria.GestioneTabelle;

using Controlli;

namespace LibroUnico
{
    /// <summary>
    /// Interaction logic for UCLibroUnico.xaml
    /// </summary>
    public partial class UCLibroUnico : UserControl
    {
        private LibroUnicoVVM model = null;

        public UCLibroUnico(LibroUnicoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaAziende();
        }
        private void cmbAzienda_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // InitializeComponent runs before the model is assigned, so this guard skips events
            // that fire while the model is still null.
            if (model == null) return;

            model.CaricaAttivita();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaSelezioniAnagrafiche();

        }

        private void cmbAttivita_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (model == null) return;

            model.CaricaCedolinitipi();

            model.CaricaDipendenti();

        }

        private void btnStampaSuddivisaAttivita_Click(object sender, RoutedEventArgs e)
        {
            // Printing needs a selected company, so with no company the click does nothing.
            if (model.LibroUnicoCorrente.Azienda == null) return;
            model.StampaSuddivisaAttivita();

        }
    }

}
