/*
 * Code-behind for the entity entry control, bound to an Anagrafica DataContext that also carries a
 * VAT number and separate legal and domicile addresses. Properties expose the inner text boxes and
 * combos to the hosting window. One focus-loss handler validates both the tax code and the VAT
 * number. When a 16-character code is valid, it fills birth date, sex and birth town, asking
 * before it overwrites a different value. Other handlers recompute the legal and domicile CAPs
 * from their selected towns and run duplicate checks on the tax code and the VAT number. Buttons
 * replace the DataContext through the search dialog or open the history of a saved record.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Windows;
using System.Windows.Controls;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per UCAnagraficaPG.xaml
    /// </summary>
    public partial class UCAnagraficaPG : UserControl
    {
        #region proprietà pubbliche

        /// <summary>
        /// Textbox della ragione sociale
        /// </summary>
		public Controlli.TextBox TxtRagionprinevane
        {
            // These getters return the XAML-named controls themselves. The town handlers below
            // reach comboRicerca1 to 3 through CmbComuneNascita, CmbComuneLegale and
            // CmbComuneDomicilio, in that order.
            get { return this.txtRagionprinevane; }
        }

        /// <summary>
        /// Textbox del cognome genitore
        /// </summary>
        public Controlli.TextBox TxtCognome
        {
            get { return this.txtCognome; }
        }

        /// <summary>
        /// ComboBox contenenti il sesso del genitori 
        /// </summary>
        public Controlli.ComboBox CmbSesso
        {
            get { return this.cmbSesso; }
        }


        /// <summary>
        /// Propriete combobox del tipo soggetto
        /// </summary>
        public Controlli.ComboBox CmbTiposoggetto
        {
            get => this.cmbTiposoggetto;
        }

        /// <summary>
        /// proprietà della combobox tipo indirizzo
        /// </summary>
        public Controlli.ComboBox CmbTipoindirizzo
        {
            get => this.cmbTipoindirizzo;
        }

        /// <summary>
        /// Proprietà combo ricerca comune nascita
        /// </summary>
        public ComboRicerca CmbComuneNascita
        {
            get => comboRicerca1;
        }

        /// <summary>
        /// Proprietà combo ricerca comune legale
        /// </summary>
        public ComboRicerca CmbComuneLegale
        {
            get => comboRicerca2;
        }

        /// <summary>
        /// Proprietà combo ricerca comune domicilio
        /// </summary>
        public ComboRicerca CmbComuneDomicilio
        {
            get => comboRicerca3;
        }

        /// <summary>
        /// Proprietà cittadinanza soggetto
        /// </summary>
        public ComboRicerca CmbCittadinanza{
            get => comboRicerca4;
        }

        #endregion Proprietà pubbliche

        #region costruttore

        /// <summary>
        /// Costruttore
        /// </summary>
		public UCAnagraficaPG()
		{
			this.InitializeComponent();
			// InitializeComponent must run before the images are assigned, because it creates the
			// named image elements.
			this.bmpRicercaAnagrafica.Source = Libreria.Varie.CaricaImmagine("Nuovo.ico");
			this.bmpStoricoAnagrafica.Source = Libreria.Varie.CaricaImmagine("ricezionetelefonata.ico");
		}

		#endregion costruttore

		#region Eventi

		/// <summary>
		/// Evento lost focus 
		/// </summary>
		/// <param name="sender">visual object</param>
		/// <param name="e">evento focus</param>
		private void ControlloCodiceFiscale(object sender, RoutedEventArgs e)
		{
			// The tax code and VAT fields share this handler, which tells them apart only by the
			// sender's Name.
			Controlli.TextBox txt = (Controlli.TextBox)sender;
			if (!txt.IsNullOrEmpty())
			{
				string codicefiscale = txt.Text?.ToString() ?? string.Empty;
				//controllo se il codice fiscale corrisponde al formato
				if(!Varie.CodiceFiscale.ControlloValidita(codicefiscale))
				{
					// Only the VAT field gets the international question, with No as the default
					// button. Yes returns at once, leaving the field unmarked and the event
					// unhandled, so a foreign number is accepted.
					if(((FrameworkElement)sender).Name == "txtPartitaiva")
					{
						//se è partita iva provo a controllare che non sia internazionale
						if (System.Windows.MessageBox.Show("Partita IVA internazionale?"
								, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo
								, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes) return;
					}
					// There is no separate 11-digit rule here, so a VAT number passes only if
					// ControlloValidita accepts it. Any other failure marks the sender invalid and
					// sets Handled, so later handlers on the route that ignore handled events are
					// skipped.
					txt.SetInvalid = true;
					//esci dall'evento
					e.Handled = true;
				}
				else
				{
					// On success the tax code box loses its invalid mark, even when the sender was
					// the VAT box.
					this.txtCodicefiscale.SetInvalid = false;
                    // Only a 16-character value is decoded; a shorter valid value goes to the
                    // default case and changes no field.
                    switch (codicefiscale.Length)
                    {
						case 16:
                            Varie.CodiceFiscale.RicavaValori(codicefiscale, out DateTime dtNascita
                                , out string sesso, out string comune, out string CF);
                            // An empty date is filled without asking. A date that fails to parse
                            // or differs from the decoded one is replaced only after a Yes.
                            if (this.txtDataNascita.IsNullOrEmpty())
                                this.txtDataNascita.Text = dtNascita.ToShortDateString();
                            else if (!DateTime.TryParse(this.txtDataNascita.Text?.ToString() ?? string.Empty
                                , out DateTime nData)
                                || nData != dtNascita)
                            {
                                if (MessageBox.Show("Data nascita diversa! Vuoi cambiarla?"
                                        , Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo
                                        , MessageBoxImage.Question) == MessageBoxResult.Yes)
                                {
                                    this.txtDataNascita.Text = dtNascita.ToShortDateString();
                                }
                            }

                            //sesso
                            this.cmbSesso.SelectedValue = sesso;
                            //comune
                            if (this.CmbComuneNascita.SelectedValue == null)
                            {
                                // Sex was already overwritten without asking. The birth town is
                                // set when none is selected and, when it differs as a string,
                                // replaced only after a Yes.
                                this.CmbComuneNascita.SelectedValue = comune;
                            }
                            else if ((this.CmbComuneNascita.SelectedValue?.ToString() ?? string.Empty)
                                != comune)
                            {
                                if (MessageBox.Show("Luogo nascita diverso! Vuoi cambiarlo?"
                                    , Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo
                                    , MessageBoxImage.Question) == MessageBoxResult.Yes)
                                {
                                    this.CmbComuneNascita.SelectedValue = comune;
                                }
                            }
                            break;

                        default:
                            break;
                    }
                }
            }
		}

		private void txtComuneLegale_LostFocus(object sender, RoutedEventArgs e)
		{
            // Nothing happens until a legal town is selected and its value is a non-empty string.
            if (this.CmbComuneLegale.SelectedValue is not null)
            {
                string comuneLegale = this.CmbComuneLegale.SelectedValue?.ToString() ?? string.Empty;
                if (!string.IsNullOrEmpty(comuneLegale))
                {
                    // An empty domicile CAP is reset to an empty string. The legal CAP is then
                    // recomputed by Varie.ControlloCap from its current text and the selected
                    // town, and the result replaces it.
                    if (txtCapDomicilio.IsNullOrEmpty())
                        this.txtCapDomicilio.Text = string.Empty;
                    this.txtCap.Text =
                        Varie.ControlloCap
                        (this.txtCap.Text?.ToString() ?? string.Empty, comuneLegale);
                }
            }
        }

		private void txtCodicefiscale_LostFocus(object sender, RoutedEventArgs e)
		{
			// Empty codes are skipped. Otherwise the code is checked for duplicates together with
			// the bound record's Id; a DataContext that is not an Anagrafica throws on the cast.
			if (string.IsNullOrEmpty(this.txtCodicefiscale.Text?.ToString())) return;
			Anagrafica d = (Anagrafica)this.DataContext;
			Varie.ControlloDuplicatoCodiceFiscale(this.txtCodicefiscale.Text.ToString(), d.Id);
		}

		private void txtPartitaiva_LostFocus(object sender, RoutedEventArgs e)
		{
			// This is the same duplicate check as for the tax code, applied to the VAT number and
			// the bound record's Id.
			if (string.IsNullOrEmpty(this.txtPartitaiva.Text?.ToString())) return;
			Anagrafica d = (Anagrafica)this.DataContext;
			Varie.ControlloDuplicatoPartitaIva(this.txtPartitaiva.Text.ToString(), d.Id);
		}

		private void btnRicercaAnagrafica_Click(object sender, RoutedEventArgs e)
		{
			Anagrafica ana = (Anagrafica)this.DataContext;
			WPFRicercaAnagrafica wRicercaAnagrafica = new();
			// The search dialog returns null when nothing is chosen, and the form is then left as
			// it is.
			Anagrafica paz = wRicercaAnagrafica.ShowDialog();
			if (paz is null) return;
			// Id 0 starts a blank record; any other Id reloads the full record from the provider,
			// which rebinds every field.
			if (paz.Id == 0)
				this.DataContext = new Anagrafica();
			else
				this.DataContext = GestioneAnagraficaProvider.GetAnagrafica(paz.Id);
		}

		/// <summary>
		/// Disattiva il bottone della pre ricerca
		/// </summary>
		public void DisattivaRicerca()
		{
			// Hidden keeps the button's layout space, so the surrounding elements do not shift.
			this.btnRicercaAnagrafica.Visibility = Visibility.Hidden;
		}

		private void comboRicerca3_LostFocus(object sender, RoutedEventArgs e)
		{
            // Works like the legal-town handler, but the domicile town drives ControlloCap on the
            // domicile CAP field.
            if(this.CmbComuneDomicilio.SelectedValue is not null)
            {
                string comuneLegale = this.CmbComuneDomicilio.SelectedValue?.ToString() ?? string.Empty;
                if (!string.IsNullOrEmpty(comuneLegale))
                {
                    if (txtCapDomicilio.IsNullOrEmpty()) this.txtCapDomicilio.Text = string.Empty;
                    this.txtCapDomicilio.Text =
                        Varie.ControlloCap
                        (this.txtCapDomicilio.Text?.ToString() ?? string.Empty, comuneLegale);
                }
            }
        }

		private void btnStoricoAnagrafica_Click(object sender, RoutedEventArgs e)
		{
			// History opens only for a record whose Id is not 0, so a new, unsaved record does
			// nothing. DataContext must be an Anagrafica, otherwise reading Id throws.
			if((this.DataContext as Anagrafica).Id != 0)
            {
				WPFAnagraficaStorico aStorico = new WPFAnagraficaStorico(this.DataContext as Anagrafica);
				aStorico.ShowDialog();
			}
		}
		#endregion Eventi
	}
}
