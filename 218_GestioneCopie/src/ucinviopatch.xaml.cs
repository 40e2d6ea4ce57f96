/*
 * Code-behind for the patch send control, bound to the shared GestioneCopieVVM. It lets the user
 * choose or create a patch and clear the program selection, then runs EseguiInvioPatch on a
 * BackgroundWorker. When the worker completes, the controls are re-enabled and the user may send a
 * notification text through the WSAttivazioni SOAP service.
 */
using System.Windows;
using System.Windows.Controls;
using GestioneCopie.Model;
using GestioneCopie.VVModel;
using System.ComponentModel;
using Libreria;
using System.Windows.Input;

namespace GestioneCopie
{
    /// <summary>
    /// Logica di interazione per ucgestionecopieinviopatch.xaml
    /// </summary>
    public partial class UCGestioneCopieInvioPatch : UserControl
    {
        GestioneCopieVVM model = null;
        private BackgroundWorker _worker;

        public UCGestioneCopieInvioPatch(GestioneCopieVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("GestioneCopie");
        }

        private void btnEsegui_Click(object sender, RoutedEventArgs e)
        {
            _worker = new BackgroundWorker();
            _worker.DoWork += (s, args) =>
            {
                model.EseguiInvioPatch();
            };

            _worker.RunWorkerCompleted += (s, args) =>
            {
                model.Abilitato = true;
                // This prompt runs in the completion handler, so it appears only after the send
                // has finished, with Yes as the default answer.
                if (System.Windows.MessageBox.Show("Vuoi inviare una notifica?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    Controlli.InputBox input = new("Imposta il testo");
                    input.ShowDialog();
                    // If the text is empty or the box is cancelled, no notification is sent.
                    if (!string.IsNullOrEmpty(input.ValoreStringa))
                    {
                        // Without a selected patch customer the notification goes out through
                        // PutNotifiche, with no licence. With one, PutNotificheLicenza sends the
                        // same text tagged with that customer's LicenzaUso as a string.
                        if (model.ClientePatch == null)
                        {
                            var ws = new LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient(LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient.EndpointConfiguration.WSAttivazioniSoap);
                            ws.PutNotifiche("PAT", "Pubblicazione patch", input.ValoreStringa);
                        }
                        else
                        {
                            var ws = new LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient(LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient.EndpointConfiguration.WSAttivazioniSoap);
                            ws.PutNotificheLicenza("PAT", "Pubblicazione patch", input.ValoreStringa, model.ClientePatch.LicenzaUso.ToString());
                        }
                    }
                }
            };
            _worker.RunWorkerAsync();
            model.Abilitato = false;
            return;
        }

        private void cmbTipiOperazione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CambiaUC();
        }

        private void txtpercorso_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double click on the path box lets the user choose the patch file through the
            // model.
            model.ScegliPatch();
        }

        private void btnCrea_Click(object sender, RoutedEventArgs e)
        {
            model.CreaPatch();
        }

        private void btnSvuota_Click(object sender, RoutedEventArgs e)
        {
            // This clears the Selezione flag on every program in ListaProgrammi and leaves the
            // list itself as it is.
            foreach (Programmi p in model.ListaProgrammi)
            {
                p.Selezione = false;
            }
        }
    }
}
