/*
 * Edit form whose embedded personal-data control, UCAnagrafica, is bound to the Anagrafica of the
 * model's AziendaCorrenteCS rather than to the model. The constructor fills that control's combo
 * boxes from the model's own lists, from RicercaComuneProvider and from GestoreTabelle. It also
 * subscribes to DataContext changes, so the model follows whatever Anagrafica the sub-control is
 * given. On load it passes its height to the model and focuses the surname box.
 */
using System.Windows;
using System.Windows.Controls;
using Aziende.VVModel;
using Libreria;
using Libreria.GestioneTabelle;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeCarichprineVani.xaml
    /// </summary>
    public partial class UCAziendeCarichprineVani : UserControl
    {
        AziendeVVM model = null;
        public UCAziendeCarichprineVani()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// The personal-data sub-control binds straight to the officer's Anagrafica, and bridator combo
        /// sources are filled here, before the control is shown.
        /// </summary>
        public UCAziendeCarichprineVani(AziendeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The sub-control gets its own DataContext, so its bindings resolve against Anagrafica
            // while the rest of this control resolves against the model.
            this.UCAnagrafica.DataContext = this.model.AziendaCorrenteCS.Anagrafica;
            this.UCAnagrafica.CmbSesso.ItemsSource = this.model.LSesso;
            this.UCAnagrafica.CmbComuniNascita.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita;
            this.UCAnagrafica.CmbComuniResidenza.ItemsSource = model.ListaComuni;
            this.UCAnagrafica.CmbTipiIndirizzi.ItemsSource = GestoreTabelle.GetTabelle(TipoTabella.TipiIndirizzi, ValoreNullo.NonPermesso);
            this.UCAnagrafica.CmbCittadinanza.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetNazioni();
            // The handler is attached after the first DataContext is assigned, so that first
            // assignment does not trigger the write-back below.
            this.UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;
        }
        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Writes the new object back, so model.AziendaCorrenteCS.Anagrafica and the
            // sub-control refer to the same instance. The cast fails unless the DataContext is an
            // Anagrafica or null.
            model.AziendaCorrenteCS.Anagrafica = (GestioneAnagrafica.Model.Anagrafica)this.UCAnagrafica.DataContext;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            this.UCAnagrafica.TxtCognome.Focus();
        }

    }

}
