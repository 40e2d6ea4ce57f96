using RivalutazioneTFR.DataAccess;
using RivalutazioneTFR.Model;
using RivalutazioneTFR.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RivalutazioneTFR
{
    /// <summary>
    /// Logica di interazione per la pagina
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// Built in the constructor and handed to the user control; the page keeps the reference
        /// but reads nothing from it.
        /// </summary>
        private RivalutazioneTFRVVM model = null;

        /// <summary>
        /// Inizializzazione della pagina
        /// </summary>
        public Page1()
        {
            // Must run first: zenrelorGrid1 is only assigned by InitializeComponent, so adding the
            // control earlier would throw.
            this.InitializeComponent();

            //Inizializzazione del Dataprovider
            RivalutazioneTFRProvider provider = new RivalutazioneTFRProvider();
            //Inizializzazione del ViewModel
            model = new RivalutazioneTFRVVM(provider);
            //Inizializzazione user controll della parte visibile
            UCRivalutazioneTFR uCRivalutazioneTFR = new UCRivalutazioneTFR(model);
            //Aggiunta alla pagina dello user control
            this.zenrelorGrid1.Children.Add(uCRivalutazioneTFR);
        }

    }
}
