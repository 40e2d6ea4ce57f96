using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Condomini.VVModel;

namespace Condomini
{
    /// <summary>
    /// The units of a stairwell of the condominium opened, with their owner, tenant and
    /// thousandths.
    /// </summary>
    public partial class UCCondominiCondomini : UserControl
    {
        CondominiVVM model = null;

        public UCCondominiCondomini(CondominiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            model.FiltraCondominiScala();
        }

        private void cmbScala_LostFocus(object sender, RoutedEventArgs e)
        {
            model.AbilitaCampi = false;
            model.FiltraCondominiScala();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;
            model.ModificaCondomini((Model.Condomini)listView1.SelectedItem);
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiCondomini();
            txtInterno.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // The list of the stairwell is read again so that a unit added shows in it.
            if (model.CondominoCorrente == null) return;
            model.AggiornaCondomini();
            if (model.CondominoCorrente == null) model.FiltraCondominiScala();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            if (model.CondominoCorrente == null) return;
            model.CancellaCondomini();
            if (model.CondominoCorrente == null) model.FiltraCondominiScala();
        }

        private void btnDatiContabili_Click(object sender, RoutedEventArgs e)
        {
            // The yearly data and fees belong to a unit already saved.
            if (model.CondominoCorrente != null && model.CondominoCorrente.Id != 0)
                model.PaginaDatiContabili();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.MenuIniziale();
        }
    }
}
