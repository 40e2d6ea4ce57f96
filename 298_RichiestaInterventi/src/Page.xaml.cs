/*
 * Hosts the request screen. On construction it checks the usage licence through the interventions
 * web service. Only when the service answers OK does it build the main list control over a shared
 * view model, start the control navigation stack with it and add it to the grid; otherwise it
 * warns the user and closes the page.
 */
namespace RichiestaInterventi
{
    using Controlli;
    using Libreria;
    using LibreriaWS;
    using LibreriaWS.WSInterventi;
    using RichiestaInterventi.VVModel;
    using System.Collections.Generic;
    using System.ServiceModel;
    using System.Windows;
    using System.Windows.Controls;

    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// View model shared with every user control this page creates, including the navigation
        /// stack.
        /// </summary>
        RichiestaInterventiVVM model = null;

        public Page1()
        {
            this.InitializeComponent();
            this.model = new RichiestaInterventiVVM();
            
            // Controllo integrità programma
            bool bOk = true;
            WSInterventiSoapClient ws = LibreriaWS.EndPoints.CreaIstanzaWSInterventi();
            try
            {
                // An answer other than OK, a SOAP fault and any other exception all count as a
                // failed check.
                if(ws.VerificaLicenza(InfoGlobali.LicenzaUso, "") !="OK")
                    bOk = false;
            }
            catch (FaultException)
            {
                bOk = false;
            }
            catch (System.Exception)
            {
                bOk = false;
            }
            // Abort runs on both paths and drops the client without a graceful close.
            ws.Abort();
            if (!bOk)
            {
                MessageBox.Show("Attenzione! Licenza d'uso non corretta", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                InfoGlobali.ChiudiPagina("RichiestaInterventi");
            }
            else
            {
                // Pagina principale
                UCRichiestaInterventi UCServizio = new UCRichiestaInterventi(this.model);
                // The stack holds the navigation of user controls; the main list is always at bridator
                // bottom.
                this.model.ListaUC = new Stack<UserControl>(20);
                // 20 is only the initial capacity of the stack, not a limit.
                this.model.ListaUC.Push(UCServizio);
                this.zenrelorGrid1.Children.Add(UCServizio);
            }
        }
    }
}
