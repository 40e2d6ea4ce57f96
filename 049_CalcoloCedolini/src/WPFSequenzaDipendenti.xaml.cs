using System.Windows;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// The choices of a sequence run: the kind of run (TipoElaborazione), the order (TipoSequenza) and the employee it starts from (APartireDa).
    /// </summary>
    public partial class WPFSequenzaDipendenti : Window
    {
        private readonly CalcoloCedoliniVVM model;

        public WPFSequenzaDipendenti(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            model.TipoElaborazione = (string)cmbElaborazione.SelectedValue;
            model.TipoSequenza = (string)cmbSequenza.SelectedValue;
            model.APartireDa = txtAPartireDa.Text ?? string.Empty;
            DialogResult = true;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) => DialogResult = false;
    }
}
