/*
 * Main ISTAT screen, bound to an IstatHotelVVM passed in by the caller. Each button handler
 * forwards to a model method. Loading, printing and file export first copy the filter date into
 * DataCalcolo and reload through CaricaDati. The visibility of the Minori and Altre funzioni
 * buttons depends on the current structure's municipality, province and API key, and is
 * re-evaluated when the structure combo loses focus.
 */
using IstatHotel.Model;
using IstatHotel.VVModel;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using System.Windows.Controls.Primitives;

namespace IstatHotel
{
	/// <summary>
	/// Logica di interazione per UCIstatHotel.xaml
	/// </summary>
	public partial class UCIstatHotel : UserControl
	{

        # region Variabili 

        private IstatHotelVVM model = null;

        # endregion Variabili

        # region Constructors

        public UCIstatHotel(IstatHotelVVM model)
		{
			this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Shown for municipality code F223, in debug mode, or when ComuneSede contains MINORI
            // in any letter case; the IsNullOrEmpty test guards only the ToUpper call.
            if ((model.StrutturaCorrente.ComuneSede == "F223" || InfoGlobali.ModalitaDebug) || (!string.IsNullOrEmpty(model.StrutturaCorrente.ComuneSede) && model.StrutturaCorrente.ComuneSede.ToUpper().Contains("MINORI")))
                this.btnMinori.Visibility = Visibility.Visible;
            // Runs after DataContext is set, because it reads model.StrutturaCorrente.
            AbilitaCheck();
        }

        # endregion Constructors

        # region Metodi

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("IstatHotel");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The filter date is copied before reloading so that CaricaDati and the print work on
            // the selected period; the CaricaDati result is not checked here, unlike in
            // btnFile_Click.
            model.DataCalcolo = model.DataIstatFiltro;
            model.CaricaDati(true);
            model.StampaModello();
        }

        private void cmbStrutturaRicettiva_LostFocus(object sender, RoutedEventArgs e)
        {
            // Leaving the structure combo empties both guest lists so rows from the previous
            // structure are not shown, then re-checks btnCheck for the new structure.
            if (model.ListaStranieri != null && model.ListaStranieri.Count() != 0)
                model.ListaStranieri.Clear();
            if (model.ListaItaliani != null && model.ListaItaliani.Count() != 0)
                model.ListaItaliani.Clear();
            AbilitaCheck();
        }
        /// <summary>
        /// Altre funzioni appears only when the property has an ApiKeyInvioIstat and bridator province
        /// is NA, SA, CE, AV or BN. Otherwise it is Hidden, so it keeps bridator space in the bar.
        /// </summary>
        private void AbilitaCheck()
        {
            if (!string.IsNullOrEmpty(model.StrutturaCorrente.ApiKeyInvioIstat) && (model.StrutturaCorrente.ProvinciaSede == "NA" || model.StrutturaCorrente.ProvinciaSede == "SA" || model.StrutturaCorrente.ProvinciaSede == "CE" || model.StrutturaCorrente.ProvinciaSede == "AV" || model.StrutturaCorrente.ProvinciaSede == "BN"))
                this.btnCheck.Visibility = Visibility.Visible;
            else this.btnCheck.Visibility = Visibility.Hidden;
        }

        private void btnFile_Click(object sender, RoutedEventArgs e)
        {
            model.DataCalcolo = model.DataIstatFiltro;
            bool valido =model.CaricaDati(true);
            // Export stops when CaricaDati reports the loaded data as not valid.
            if (!valido) return;
            model.FileTelematico();
        }

        private void btnFilePeriodo_Click(object sender, RoutedEventArgs e)
        {
            model.FilePeriodo();
        }

        private void btnPeriodo_Click(object sender, RoutedEventArgs e)
        {
            model.StampaPeriodo();
        }

        private void btnDati_Click(object sender, RoutedEventArgs e)
        {
            model.DatiPeriodo();
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            model.DataCalcolo = model.DataIstatFiltro;
            model.CaricaDati(true);
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Both list views open the components of the double-clicked row the same way.
            if (listView1.SelectedItem != null)
                model.VediComponenti(listView1.SelectedItem as DatiIstat);
        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView2.SelectedItem != null)
                model.VediComponenti(listView2.SelectedItem as DatiIstat);

        }

        # endregion Metodi

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // With only one structure there is nothing to choose, so the combo is locked.
            if (this.model.ListaStrutture.Count() == 1)
                this.cmbStrutturaRicettiva.IsEnabled = false;
        }

        private void btnPositano_Click(object sender, RoutedEventArgs e)
        {
            model.StampaDatiPositano();
        }

        private void btnMinori_Click(object sender, RoutedEventArgs e)
        {
            model.FileTelematico("MINORI",false);
        }

        private void btnCheck_Click(object sender, RoutedEventArgs e)
        {
            model.AltreFunzioniCampania();
        }
    }
}
