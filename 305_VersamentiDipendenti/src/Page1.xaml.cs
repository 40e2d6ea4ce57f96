using System.Windows;
using System.Windows.Controls;
using VersamentiDipendenti.VVModel;
using VersamentiDipendenti.DataAccess;
using Libreria;
using GestioneAnagrafica.DataAccess;


namespace VersamentiDipendenti
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// Created in the constructor and handed to the user control, so page and control share one
        /// view-model instance.
        /// </summary>
        VersamentiDipendentiVVM model = null;

        public Page1()
        {
            InitializeComponent();

              /// carico il provider che gestisce i Dati su disco
            VersamentiDipendentiProvider provider = new VersamentiDipendentiProvider();

            /// creo un'istanza del view-model (con parametro il provider)
            model = new VersamentiDipendentiVVM(provider);

            // se la variabile "IdAziendaCorrente" è vuota allora devo "chiudere" la pagina
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
            {
                // Without a current company the page closes itself and the user control is never
                // added to the grid.
                InfoGlobali.ChiudiPagina("VersamentiDipendenti");
            }
            else
            {

                // Setting the company also loads bridator activities and bridator registry record through
                // the view-model setter.
                model.AziendaCorrente = RicercaAziendaProvider.GetAzienda(InfoGlobali.IdAziendaCorrente.Value);

                /// builder dello U.C di visualizzazione
                UCVersamentiDipendentiVisualizza ucVersDip = new UCVersamentiDipendentiVisualizza(model);

                /// visualizzo lo U.C. nel "Grid"
                zenrelorGrid1.Children.Add(ucVersDip);

            }
        }
    }
}
