/*
 * Yearly-data edit form bound to the shared AziendeVVM. On load it hides the model's panel and
 * passes its height to the model. It then chooses which box gets focus from the Id of
 * AziendaCorrenteDA.
 */
using System.Windows;
using System.Windows.Controls;
using Aziende.VVModel;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeDatiAnnuali.xaml
    /// </summary>
    public partial class UCAziendeDatiAnnuali : UserControl
    {
        AziendeVVM model = null;
        public UCAziendeDatiAnnuali()
        {
            this.InitializeComponent();
        }

        public UCAziendeDatiAnnuali(AziendeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.Pannello.Visibility = Visibility.Hidden;
            model.AltezzaPannello = this.Height;
            // An Id of 0 leaves txtAnno enabled and focused. Any other Id, for example 5, disables
            // txtAnno and focuses txtImportoAnticipatoInail instead. Nothing in this control
            // enables txtAnno again.
            if (model.AziendaCorrenteDA.Id == 0)
                txtAnno.Focus();
            else
            {
                this.txtAnno.IsEnabled = false;
                txtImportoAnticipatoInail.Focus();
            }
        }
    }

}
