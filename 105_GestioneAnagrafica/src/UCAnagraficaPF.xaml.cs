/*
 * Code-behind for the person entry control, whose fields bind to an Anagrafica set as DataContext.
 * The read-only properties expose inner controls so a hosting window can fill or read them.
 * Focus-loss handlers do four jobs. They validate the tax code and, for a 16-character code, fill
 * birth date, sex and birthplace, asking before they overwrite a different value. They recompute
 * the CAP from the residence town, check the tax code for duplicates, and build the display name
 * from surname and name. Two buttons open the search dialog, whose result replaces the
 * DataContext, and the history dialog.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per UCAnagraficaPF.xaml
    /// </summary>
    public partial class UCAnagraficaPF : UserControl
    {
        #region proprietà pubbliche

        /// <summary>
        /// Proprietà cognome soggetto
        /// </summary>
        public Controlli.TextBox TxtCognome
        {
            // Each getter returns the named control itself, not its value, so a host can read,
            // fill or rewire it directly.
            get => this.txtCognome;
        }

        /// <summary>
        /// Proprietà sesso soggetto
        /// </summary>
        public Controlli.ComboBox CmbSesso
        {
            get => this.cmbSesso;
        }

        /// <summary>
        /// Proprietà comune di nascita soggetto
        /// </summary>
        public ComboRicerca CmbComuniNascita
        {
            get => this.comboRicerca1;
        }

        /// <summary>
        /// Proprietà comune di residenza soggetto
        /// </summary>
        public ComboRicerca CmbComuniResidenza
        {
            get => this.comboRicerca2;
        }

        /// <summary>
        /// Proprietà tipo indirizzo
        /// </summary>
        public Controlli.ComboBox CmbTipiIndirizzi
        {
            get => this.cmbTipoindirizzo;
        }

        /// <summary>
        /// Propriete bottone nl ricerca anagrafica
        /// </summary>
        public Controlli.Button BtnRicercaAnagrafica
        {
            get => this.btnRicercaAnagrafica;
        }

        /// <summary>
        /// Proprietà cittadinanza soggetto
        /// </summary>
        public ComboRicerca CmbCittadinanza
        {
            get => this.comboRicerca4;
        }

        #endregion

        #region Costruttore

        /// <summary>
        /// Costruttore 
        /// </summary>
		public UCAnagraficaPF()
		{
			// InitializeComponent must run first, because it creates the named image elements that
			// the next two lines set.
			this.InitializeComponent();

			this.bmpRicercaAnagrafica.Source = Libreria.Varie.CaricaImmagine("Nuovo.ico");
            this.bmpStoricoAnagrafica.Source = Libreria.Varie.CaricaImmagine("ricezionetelefonata.ico");
        }

		#endregion Costruttore

		#region Eventi

		/// <summary>
		/// Evento su perdita del focus
		/// </summary>
		/// <param name="sender">visual object</param>
		/// <param name="e">Evento focus</param>
		private void ControlloCodiceFiscale(object sender, RoutedEventArgs e)
		{
			// The cast means this handler may only be attached to a Controlli.TextBox; any other
			// sender throws InvalidCastException.
			Controlli.TextBox txt = (Controlli.TextBox)sender;
			if (!txt.IsNullOrEmpty())
			{
				string codicefiscale = txt.Text?.ToString() ?? string.Empty;
				//controllo se il codice fiscale è composto solo da numeri
				//oppure se corrisponde al formato
				if ((codicefiscale.Length == 11 && codicefiscale.All(char.IsDigit))
					|| Varie.CodiceFiscale.ControlloValidita(codicefiscale))
				{
					// Two shapes reach this branch. Exactly 11 digits pass without calling
					// ControlloValidita, because the || short-circuits; any other value passes
					// only if ControlloValidita accepts it. For example, 12345678901 is accepted
					// and then falls to the default case, so no field changes.
					this.txtCodicefiscale.SetInvalid = false;
                    switch (codicefiscale.Length)
                    {
                        case 16:
                            // Only a 16-character code is decoded: RicavaValori yields the birth
                            // date, sex and birth town that are applied below.
                            Varie.CodiceFiscale.RicavaValori(codicefiscale, out DateTime dtNascita
                                , out string sesso, out string comune, out string tipoSoggetto);
                            // An empty date is filled without asking. A date that fails to parse
                            // or differs from the decoded one is replaced only if the user answers
                            // Yes.
                            if (this.txtDataNascita.IsNullOrEmpty())
                                this.txtDataNascita.Text = dtNascita.ToShortDateString();
                            else if (!DateTime.TryParse(this.txtDataNascita.Text?.ToString() ?? string.Empty
                                , out DateTime nData)
                                || nData != dtNascita)
                            {
                                if (System.Windows.MessageBox.Show("Data nascita diversa! Vuoi cambiarla?"
                                        , Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo
                                        , MessageBoxImage.Question) == MessageBoxResult.Yes)
                                {
                                    this.txtDataNascita.Text = dtNascita.ToShortDateString();
                                }
                            }

                            //sesso
                            this.cmbSesso.SelectedValue = sesso;
                            //comune
                            if (this.CmbComuniNascita.SelectedValue == null)
                            {
                                // Sex is overwritten without asking. The birth town follows the
                                // same rule as the date: it is set when none is selected and, when
                                // it differs as a string, replaced only after a Yes.
                                this.CmbComuniNascita.SelectedValue = comune;
                            }
                            else if ((this.CmbComuniNascita.SelectedValue?.ToString() ?? string.Empty)
                                != comune)
                            {
                                if (System.Windows.MessageBox.Show("Luogo nascita diverso! Vuoi cambiarlo?"
                                    , Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo
                                    , MessageBoxImage.Question) == MessageBoxResult.Yes)
                                {
                                    this.CmbComuniNascita.SelectedValue = comune;
                                }
                            }
                            break;

                        default:
                            break;
                    }
                }
				else
				{
					// Marks the sender invalid and sets Handled, so later handlers on the route
					// that ignore handled events are skipped.
					txt.SetInvalid = true;
					//esci dall'evento
					e.Handled = true;
				}
			}
		}

		/// <summary>
		/// Nasconde il bottone dello storico
		/// </summary>
		public void NascondiStorico()
		{
			// Collapsed removes the button from layout, so the neighbouring elements close up the
			// gap.
			this.btnStoricoAnagrafica.Visibility = Visibility.Collapsed;
		}
		private void txtComuneLegale_LostFocus(object sender, RoutedEventArgs e)
		{
            // With no residence town selected nothing changes. Otherwise the current CAP text and
            // the town value go to Varie.ControlloCap, and its return value replaces the CAP
            // field.
            if (this.CmbComuniResidenza.SelectedValue is null) return;
            string comuneLegale = this.CmbComuniResidenza.SelectedValue?.ToString() ?? string.Empty;
			if (!string.IsNullOrEmpty(comuneLegale))
			{
				if (this.txtCap is not null)
                    this.txtCap.Text =
						Varie.ControlloCap
						(this.txtCap.Text?.ToString() ?? string.Empty, comuneLegale);
			}
		}

		private void txtCodicefiscale_LostFocus(object sender, RoutedEventArgs e)
		{
			// Empty codes are skipped. Otherwise the code goes to the shared duplicate check
			// together with the bound record's Id; a DataContext that is not an Anagrafica throws
			// on the cast.
			if (string.IsNullOrEmpty(this.txtCodicefiscale.Text?.ToString())) return;
            Anagrafica d = (Anagrafica)this.DataContext;
            Varie.ControlloDuplicatoCodiceFiscale(this.txtCodicefiscale.Text.ToString(), d.Id);
		}

		private void btnRicercaAnagrafica_Click(object sender, RoutedEventArgs e)
		{
			Anagrafica ana = (Anagrafica)this.DataContext;
			WPFRicercaAnagrafica wRicercaAnagrafica = new();
			// The search dialog returns null when nothing is chosen, and the form is then left as
			// it is.
			Anagrafica? paz = wRicercaAnagrafica.ShowDialog();

			if (paz is null) return;
			// Id 0 starts a blank record, while any other Id reloads the full record from the
			// provider. Replacing DataContext rebinds every field of the control.
			if (paz.Id == 0)
				this.DataContext = new Anagrafica();
			else
				this.DataContext = GestioneAnagraficaProvider.GetAnagrafica(paz.Id);
		}

		private void txtCognomeNome_LostFocus(object sender, RoutedEventArgs e)
		{
			// Builds the surname, a space, then the name. A missing part becomes empty, so surname
			// A with no name gives "A " with a trailing space.
			this.txtRagionprineVane.Text = this.txtCognome.Text?.ToString() + " " + this.txtNome.Text?.ToString();
		}

		private void btnStoricoAnagrafica_Click(object sender, RoutedEventArgs e)
		{
			// The history window receives the DataContext as an Anagrafica, or null if it holds
			// another type; the Id is not checked first.
			WPFAnagraficaStorico aStorico = new WPFAnagraficaStorico(this.DataContext as Anagrafica);
			aStorico.ShowDialog();
		}
		#endregion
	}
}
