/*
 * Builds the provider and the view model and makes sure a company is chosen. It then either closes
 * the page or embeds UCDomestici bound to that same model.
 */
namespace Domestici {
    using System.Windows;
    using System.Windows.Controls;
    using Controlli;
    using Domestici.DataAccess;
    using Domestici.VVModel;
    using GestioneAnagrafica;
    using Libreria;
    using Main;

    public partial class Page1 : Page {
        private DomesticiVVM model = null;
        public Page1() {
            InitializeComponent();

            DomesticiProvider provider = new DomesticiProvider();
            model = new DomesticiVVM(provider);

			// With no current company the search dialog asks for one; otherwise the stored id is
			// looked up in the loaded list.
			if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0) {
                model.RicercaAziende();
            } else {
                model.CaricaAzienda();
            }

            //Prosegui
            if (model.DomesticiCorrente.Azienda == null) {
                InfoGlobali.ChiudiPagina("Domestici");

            } else {
                UCDomestici uCDomestici = new UCDomestici(model);
                zenrelorGrid1.Children.Add(uCDomestici);
            }

        }
    }
}
