/*
 * Shows one guest's record for editing. The constructor binds this control to the shared view
 * model, binds the embedded registry control to the model's current guest and fills its lookup
 * combo boxes. Later data context changes on the embedded control copy its guest back into the
 * model, so the note icon and the history, merge, family and linked buttons act on the record
 * being shown.
 */
using AnagraficaOspiti.Model;
using AnagraficaOspiti.VVModel;
using Libreria.GestioneTabelle;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using GestioneAnagrafica.DataAccess;

namespace AnagraficaOspiti
{
    /// <summary>
    /// Logica di interazione per UCAnagraficaOspiti.xaml
    /// </summary>
    public partial class UCAnagraficaOspiti : UserControl
    {
        AnagraficaOspitiVVM model = null;
        public UCAnagraficaOspiti()
        {
            InitializeComponent();
            
        }
        public UCAnagraficaOspiti(AnagraficaOspitiVVM model)
        {
            InitializeComponent();
            this.model=model;
            this.DataContext = this.model;

            // The embedded control is bound to the guest itself, not to the view model, so its
            // fields read and write that record.
            UCAnagrafica.DataContext = this.model.AnagraficaOspitiCorrente;

            UCAnagrafica.CmbComuniNascita.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita;
			UCAnagrafica.CmbComuniResidenza.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
			UCAnagrafica.CmbTipiIndirizzi.ItemsSource = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(8, Libreria.GestioneTabelle.ValoreNullo.No);
			UCAnagrafica.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();


			// Subscribed after the data context above is set, so that first assignment does not
			// run the handler; only later swaps do.
			UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;
			UCAnagrafica.CmbSesso.ItemsSource = this.model.ListaSesso;
            cmbLuogoRilascio.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
        }

		private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
		{
            // When the embedded control swaps bridator guest, the model's current guest follows,
            // keeping notes and buttons on the same record.
            model.AnagraficaOspitiCorrente = (Anagrafica)UCAnagrafica.DataContext;	
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            imgNota.ToolTip = "";
			if (model.AnagraficaOspitiCorrente != null && !string.IsNullOrEmpty(model.AnagraficaOspitiCorrente.Annotazioni)) imgNota.ToolTip = model.AnagraficaOspitiCorrente.Annotazioni;
			UCAnagrafica.BtnRicercaAnagrafica.Visibility = Visibility.Hidden;
            UCAnagrafica.TxtCognome.Focus();
            ImmagineNota();
        }
        /// <summary>
        /// A guest with non-empty notes gets the high-priority image and the notes as tooltip; a
        /// null guest or empty notes gets the new-note image and no tooltip.
        /// </summary>
        private void ImmagineNota()
        {
			if (model.AnagraficaOspitiCorrente != null && !string.IsNullOrEmpty(model.AnagraficaOspitiCorrente.Annotazioni))
			{
				imgNota.Source = Libreria.Varie.CaricaImmagine("prioritaalta.ico");
				imgNota.ToolTip = model.AnagraficaOspitiCorrente.Annotazioni;
			}
			else
			{
				imgNota.Source = Libreria.Varie.CaricaImmagine("Nuovo.ico");
				imgNota.ToolTip = null;
			}
		}

		private void Button_Click_2(object sender, RoutedEventArgs e)
		{            
			model.VisualizzaStorico();
        }

        private void btnAccorpa_Click(object sender, RoutedEventArgs e)
        {
			// A guest with Id 0 returns before the model is called; the family and linked buttons
			// below use the same guard.
			if (model.AnagraficaOspitiCorrente.Id == 0) return;
			model.Accorpa();
        }

		private void btnFamiliari_Click(object sender, RoutedEventArgs e)
		{
			if (model.AnagraficaOspitiCorrente.Id == 0) return;
			model.CercaFamiliari();
		}

		private void btnCollegati_Click(object sender, RoutedEventArgs e)
		{
			if (model.AnagraficaOspitiCorrente.Id == 0) return;
			model.CercaCollegati();
		}

		private void ImpostaNota(object sender, MouseButtonEventArgs e)
        {
            WPFAnagraficaOspitiAnnotazioni wind = new WPFAnagraficaOspitiAnnotazioni( model.AnagraficaOspitiCorrente);
            wind.ShowDialog();
            // DialogResult stays null or false when the dialog is cancelled or closed, so the icon
            // is refreshed only on a true result.
            if (wind.DialogResult.HasValue && wind.DialogResult.Value) ImmagineNota();
        }
    }
}
