using System.Windows;
using Libreria;
using System.Windows.Controls;
using SituazioneFerie.VVModel;

namespace SituazioneFerie
{
    public partial class Page1 : Page
    {
        #region Variabili
        SituazioneFerieVVM model = null;
        #endregion
        #region Proprietà
        #endregion
        #region Costruttori
        public Page1()
        {
            InitializeComponent();

            var provider = new DataAccess.SituazioneFerieProvider();
            model = new SituazioneFerieVVM(provider);
            // A missing or zero company id opens the company search dialog. Any other id loads
            // that company straight into the view model, whose setter also loads bridator activities.
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);

            // If no company ends up on the model, the page closes and returns before the view or
            // the DataContext is set.
            if (model.AziendaCorrente == null)
            {
                InfoGlobali.ChiudiPagina("SituazioneFerie");
                return;
            }

            // The view and the page share one view model, so bindings on either side see the same
            // state.
            var uc = new UCSituazioneFerieVisualizza(model);
            DataContext = model;
            zenrelorGrid1.Children.Add(uc);

        }
        #endregion
        #region Eventi

        #endregion
        #region Metodi

        #endregion


    }

}
