/*
 * Code-behind for a control that edits the current professional's studio through the shared view
 * model. The embedded personal-data control is bound to the studio's Anagrafica and given its
 * picker lists. The model is updated when that control's context changes. The button passes
 * control to the model's building-code handling.
 */
using Professionisti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Professionisti
{
    /// <summary>
    /// Logica di interazione per UCProfessionistaStudio.xaml
    /// </summary>
    public partial class UCProfessionistaStudio : UserControl
    {
        ProfessionistiVVM model = null;
        public UCProfessionistaStudio()
        {
            InitializeComponent();
        }
        public UCProfessionistaStudio(ProfessionistiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            UCAnagrafica.DataContext = this.model.StudioProfessionistaCorrente.Anagrafica;
            UCAnagrafica.CmbComuniNascita.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita;
            UCAnagrafica.CmbComuniResidenza.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
            UCAnagrafica.CmbCittadinanza.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetNazioni();
            // The handler is attached after the first DataContext assignment above, so that
            // assignment does not trigger a write back into the model.
            UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;
            UCAnagrafica.CmbSesso.ItemsSource = this.model.ListaSesso;
        }

        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // If the new context is not an Anagrafica, the studio's Anagrafica becomes null.
            model.StudioProfessionistaCorrente.Anagrafica = UCAnagrafica.DataContext as GestioneAnagrafica.Model.Anagrafica;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneCodiciEdili();
        }

    }
}
