/*
 * Implements the table-service commands of the charge-point view model: clearing the waiter,
 * choosing the bill's document type, finding or creating the bill holder and the suspended-account
 * customer, setting the channel, and editing order lines with their notes or reloading a saved
 * ticket into them. Every command reads and writes the shared ParametriGestioneCorrente, mostly
 * its CassaCorrente bill, or the current order line OrdinatoCorrente. Search commands follow one
 * pattern: a Can* guard needs some criteria, Trova fills the record directly on one match, changes
 * nothing on no match and opens a popup on several, and Seleziona then installs the popup choice.
 * Aggiungi commands save through a provider, copy the saved Id onto the bill and leave the page
 * with Esci.
 */
using Controlli;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace GestionePuntiAddebito.VVModel
{
    public partial class GestionePuntiAddebitoVVM : ZENRELORModel
    {
        #region Comandi - Tavoli|Camerieri

        /// <summary>
        /// Clears the waiter on the current charge-point record and persists that record before
        /// Esci leaves the page.
        /// </summary>
        private void TavoliCamerieriCancella()
        {
            ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Cameriere = null;
            provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);
            Esci();
        }

        #endregion

        #region Comandi - Tavoli|Conto|Conto

        /// <summary>
        /// Only opens the popup; the chosen type is applied by TavoliContoTipoDocumento.
        /// </summary>
        private void TavoliContoOpenTipoDocumento()
        {
            ParametriGestioneCorrente.IsOpenPopupTipoDocumento = true;
        }

        /// <summary>
        /// Copies the code and description of TipoDocumentoCorrente into the bill and closes the
        /// popup. It also sets Addebito to "C" and clears swDifferito, so every document-type
        /// choice resets those two fields whatever they held.
        /// </summary>
        private void TavoliContoTipoDocumento()
        {
            ParametriGestioneCorrente.CassaCorrente.TipoDocumento = ParametriGestioneCorrente.TipoDocumentoCorrente.Codice;
            ParametriGestioneCorrente.CassaCorrente.DescrizioneTipoDocumento = ParametriGestioneCorrente.TipoDocumentoCorrente.Descrizione;
            ParametriGestioneCorrente.IsOpenPopupTipoDocumento = false;
            ParametriGestioneCorrente.CassaCorrente.Addebito = "C";
            ParametriGestioneCorrente.CassaCorrente.swDifferito = false;
        }

        /// <summary>
        /// An existing holder on the bill is kept as it is, and an empty one is created only when
        /// there is none. The selected town and the typed city text are reset on every call, so the
        /// page always opens without a town choice.
        /// </summary>
        private void TavoliContoIntestatario() //	Aggiungi Cliente
        {
            if (ParametriGestioneCorrente.CassaCorrente.Intestatario == null)
                ParametriGestioneCorrente.CassaCorrente.Intestatario = new GestioneAnagrafica.Model.Anagrafica();

            ParametriGestioneCorrente.CassaCorrenteIntestatarioComuneSelezionato = new GestioneAnagrafica.Model.Comuni();
            ParametriGestioneCorrente.CassaCorrenteIntestatarioCitta = string.Empty;
            InfoPage.VediPage<UCGestionePuntiAddebitoTavoliContoIntestazione>(ListaUC, this);
        }

        /// <summary>
        /// Saving is enabled only when a bill and a holder exist and RagionprineVane is non-empty.
        /// </summary>
        private bool CanTavoliContoIntestatarioAggiungi()
        {
            if (ParametriGestioneCorrente.CassaCorrente == null || ParametriGestioneCorrente.CassaCorrente.Intestatario == null)
                return false;

            return !string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.Intestatario.RagionprineVane);
        }

        /// <summary>
        /// The typed city is resolved into ComuneLegale only while ComuneLegale is empty. When it
        /// is already set, the city text is not checked.
        /// </summary>
        private void TavoliContoIntestatarioAggiungi()
        {
            if (string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.Intestatario.ComuneLegale))
            {
                if (string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrenteIntestatarioCitta))
                {
                    // The default button is No, and answering No leaves without saving. Answering
                    // Yes saves the holder with no town.
                    if (MessageBox.Show("Attenzione manca citta'/stato confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                        return;
                }
                else
                {
                    // Contains is case-sensitive and the typed text is upper-cased, so a town is
                    // found only if bridator stored description is upper-case. Exactly one match fills
                    // the town; none or several stop the save.
                    ListaIntestatariComuni = new ObservableCollection<GestioneAnagrafica.Model.Comuni>(GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.Where(z => z.Descrizione.Contains(ParametriGestioneCorrente.CassaCorrenteIntestatarioCitta.ToUpper())));
                    if (ListaIntestatariComuni.Count() == 1)
                    {
                        ParametriGestioneCorrente.CassaCorrente.Intestatario.ComuneLegale = ListaIntestatariComuni.FirstOrDefault().CodiceCatastale;
                        // The postcode is filled only when CapLegale is empty and the town's Cap
                        // is non-zero. For example, Cap 0 leaves CapLegale empty, and an existing
                        // CapLegale is kept.
                        if (string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.Intestatario.CapLegale) && ListaIntestatariComuni.FirstOrDefault().Cap != 0)
                            ParametriGestioneCorrente.CassaCorrente.Intestatario.CapLegale = ListaIntestatariComuni.FirstOrDefault().Cap.ToString();
                    }
                    if (ListaIntestatariComuni.Count() == 0)
                    {
                        MessageBox.Show("Attenzione citta'/stato non trovato.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        return;
                    }
                    if (ListaIntestatariComuni.Count() > 1)
                    {
                        MessageBox.Show("Attenzione citta'/stato esiste più di un comune che corrisponde a questa ricerca.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        return;
                    }
                }
            }

            // Set just before saving, so every holder saved here, whether new or found by a
            // search, is stored with TipoSoggetto "10".
            ParametriGestioneCorrente.CassaCorrente.Intestatario.TipoSoggetto = "10";
            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(ParametriGestioneCorrente.CassaCorrente.Intestatario);
            // Id is read after PutAnagrafica returns, so the bill receives whatever Id the holder
            // object carries after that call.
            ParametriGestioneCorrente.CassaCorrente.IdAnagraficaIntestatario = ParametriGestioneCorrente.CassaCorrente.Intestatario.Id;
            Esci();
        }

        /// <summary>
        /// Search needs a holder and at least one of name, fiscal code or VAT number. For example,
        /// with only PartitaIva filled it returns true, and with all three empty it returns false.
        /// </summary>
        private bool CanTavoliContoIntestatarioTrova()
        {
            if (ParametriGestioneCorrente.CassaCorrente.Intestatario == null)
                return false;
            return (!(string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.Intestatario.RagionprineVane) && string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.Intestatario.CodiceFiscale))
                || !string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.Intestatario.PartitaIva));
        }

        /// <summary>
        /// The popup is closed first, so a single match or no match leaves it closed. Only several
        /// matches reopen it for TavoliContoIntestatarioSeleziona.
        /// </summary>
        private void TavoliContoIntestatarioTrova()
        {
            ParametriGestioneCorrente.IsOpenPopupIntestatario = false;
            // The holder being edited is itself passed as the search criteria.
            ListaIntestatari = provider.CaricaListaAnagrafica(ParametriGestioneCorrente.CassaCorrente.Intestatario);
            if (ListaIntestatari.Count() == 1)
            {
                // On a single match the found record replaces the holder, and the city text is
                // looked up by CodiceCatastale. If no town matches, the city text keeps its
                // earlier value.
                ParametriGestioneCorrente.CassaCorrente.Intestatario = ListaIntestatari.FirstOrDefault();
                var recordcomune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(z => z.CodiceCatastale == ParametriGestioneCorrente.CassaCorrente.Intestatario.ComuneLegale);
                if(recordcomune!=null)
                    ParametriGestioneCorrente.CassaCorrenteIntestatarioCitta = recordcomune.Descrizione;
                ParametriGestioneCorrente.CassaCorrente.IdAnagraficaIntestatario = ParametriGestioneCorrente.CassaCorrente.Intestatario.Id;
                return;
            }
            // With no match nothing changes, and the typed criteria stay on the page.
            if (ListaIntestatari.Count() == 0)
                return;
            ParametriGestioneCorrente.IsOpenPopupIntestatario = true;
        }

        private void TavoliContoIntestatarioSeleziona()
        {
            //		Per perimetro abbiamo bisogno di una copia.
            GestioneAnagrafica.Model.Anagrafica anagrafica = ParametriGestioneCorrente.IntestatarioCorrente.Clone() as GestioneAnagrafica.Model.Anagrafica;

            // The clone, not the popup's list entry, becomes the holder. Unlike the single-match
            // path, IdAnagraficaIntestatario is not set here; TavoliContoIntestatarioAggiungi sets
            // it when saving.
            ParametriGestioneCorrente.IsOpenPopupIntestatario = false;
            ParametriGestioneCorrente.CassaCorrente.Intestatario = anagrafica;
            var recordcomune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(z => z.CodiceCatastale == ParametriGestioneCorrente.CassaCorrente.Intestatario.ComuneLegale);
            if (recordcomune != null)
                ParametriGestioneCorrente.CassaCorrenteIntestatarioCitta = recordcomune.Descrizione;
        }

        /// <summary>
        /// The town search is enabled only when some city text has been typed.
        /// </summary>
        private bool CanTavoliContoIntestatarioComuneTrova()
        {
            if (string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrenteIntestatarioCitta))
                return false;
            return true;
        }

        /// <summary>
        /// Uses the same upper-cased Contains match as TavoliContoIntestatarioAggiungi. One match
        /// only replaces the typed text with the full description, several matches open the popup,
        /// and no match leaves the text unchanged.
        /// </summary>
        private void TavoliContoIntestatarioComuneTrova()
        {
            ParametriGestioneCorrente.IsOpenPopupIntestatarioComune = false;
            ListaIntestatariComuni = new ObservableCollection<GestioneAnagrafica.Model.Comuni>(GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.Where(z => z.Descrizione.Contains(ParametriGestioneCorrente.CassaCorrenteIntestatarioCitta.ToUpper())));
            if (ListaIntestatariComuni.Count() == 1)
            {
                // ComuneLegale stays empty here, so saving matches this description again. Since
                // it contains itself, there is at least one match, and more if other descriptions
                // contain it.
                ParametriGestioneCorrente.CassaCorrenteIntestatarioCitta = ListaIntestatariComuni.FirstOrDefault().Descrizione;
                return;
            }
            if (ListaIntestatariComuni.Count() == 0)
                return;
            ParametriGestioneCorrente.IsOpenPopupIntestatarioComune = true;
        }

        /// <summary>
        /// Applies the popup choice to the city text, ComuneLegale and CapLegale. Unlike saving, it
        /// overwrites an existing CapLegale, but not when the town's Cap is 0.
        /// </summary>
        private void TavoliContoIntestatarioComuneSeleziona()
        {
            ParametriGestioneCorrente.CassaCorrenteIntestatarioCitta = ParametriGestioneCorrente.CassaCorrenteIntestatarioComuneSelezionato.Descrizione;
            ParametriGestioneCorrente.CassaCorrente.Intestatario.ComuneLegale = ParametriGestioneCorrente.CassaCorrenteIntestatarioComuneSelezionato.CodiceCatastale;
            if (ParametriGestioneCorrente.CassaCorrenteIntestatarioComuneSelezionato.Cap != 0)
                ParametriGestioneCorrente.CassaCorrente.Intestatario.CapLegale = ParametriGestioneCorrente.CassaCorrenteIntestatarioComuneSelezionato.Cap.ToString();
            ParametriGestioneCorrente.IsOpenPopupIntestatarioComune = false;
        }

        #endregion

        #region Comandi - Tavoli|Conto|Sospeso

        /// <summary>
        /// The hotel customer-type table is loaded only once and cached in ListaTipiClientiHotel.
        /// TavoliContoSospesoTrova and TavoliContoSospesoSeleziona later look up descriptions in
        /// it.
        /// </summary>
        private void TavoliContoSospeso()
        {
            if (ListaTipiClientiHotel == null)
                ListaTipiClientiHotel = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(78);
            // Defaults are set only for a new customer. A customer already on the bill keeps bridator
            // data.
            if (ParametriGestioneCorrente.CassaCorrente.ClienteFornitore == null)
            {
                // A new customer gets an empty Anagrafica with TipoSoggetto "05".
                ParametriGestioneCorrente.CassaCorrente.ClienteFornitore = new Model.Clifor();
                ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Anagrafica.TipoSoggetto = "05";
                // The same table entry (Id 12972) becomes both the popup's current choice and the
                // customer's htlTipoCliente, so the popup opens on the type already applied.
                ParametriGestioneCorrente.SospesiTipoClienteHotel = ListaTipiClientiHotel.FirstOrDefault(z => z.Id == 12972);
                ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.htlTipoCliente = ParametriGestioneCorrente.SospesiTipoClienteHotel.Id;
                ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.DescrizioneTipoCliente = ListaTipiClientiHotel.FirstOrDefault(z => z.Id == 12972).Descrizione;
                // The sector flagged swPredefinito becomes the default. If none is flagged,
                // IdSettoreAttivita is left unset.
                GestioneAnagrafica.Model.Settoriattivita settoriatt = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetSettoriAttivita().FirstOrDefault(x => x.swPredefinito == true);
                if (settoriatt != null)
                    ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.IdSettoreAttivita = settoriatt.Id;
            }
            InfoPage.VediPage<UCGestionePuntiAddebitoTavoliContoSospeso>(ListaUC, this);
        }

        /// <summary>
        /// Saving the customer is enabled only when a bill and a customer exist and the customer's
        /// name is non-empty.
        /// </summary>
        private bool CanTavoliContoSospesoAggiungi()
        {
            if (ParametriGestioneCorrente.CassaCorrente == null || ParametriGestioneCorrente.CassaCorrente.ClienteFornitore == null)
                return false;
            return !string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Anagrafica.RagionprineVane);
        }

        /// <summary>
        /// The customer's Id is read after AggiungiClienteFornitore returns and becomes the bill's
        /// IdCliente.
        /// </summary>
        private void TavoliContoSospesoAggiungi()
        {
            provider.AggiungiClienteFornitore(ParametriGestioneCorrente.CassaCorrente.ClienteFornitore);
            ParametriGestioneCorrente.CassaCorrente.IdCliente = ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Id;
            Esci();
        }

        /// <summary>
        /// Same rule as the holder search: a name, a fiscal code or a VAT number on the customer's
        /// Anagrafica enables it.
        /// </summary>
        private bool CanTavoliContoSospesoTrova()
        {
            if (ParametriGestioneCorrente.CassaCorrente.ClienteFornitore == null)
                return false;
            return (!(string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Anagrafica.RagionprineVane) && string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Anagrafica.CodiceFiscale))
                || !string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Anagrafica.PartitaIva));
        }

        /// <summary>
        /// Popup handling is the same as in TavoliContoIntestatarioTrova: closed first, reopened
        /// only on several matches.
        /// </summary>
        private void TavoliContoSospesoTrova()
        {
            ParametriGestioneCorrente.IsOpenPopupSospeso = false;
            ListaClientiFornitori = provider.CaricaListaClientiFornitori(ParametriGestioneCorrente.CassaCorrente.ClienteFornitore);
            if (ListaClientiFornitori.Count() == 1)
            {
                ParametriGestioneCorrente.CassaCorrente.ClienteFornitore = ListaClientiFornitori.FirstOrDefault();
                ParametriGestioneCorrente.CassaCorrente.IdCliente = ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Id;
                // The type description is taken from the cached list by htlTipoCliente. That list
                // was filled by TavoliContoSospeso before its page was shown.
                ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.DescrizioneTipoCliente = ListaTipiClientiHotel.FirstOrDefault(z => z.Id == ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.htlTipoCliente).Descrizione;
                return;
            }
            if (ListaClientiFornitori.Count() == 0)
                return;
            ParametriGestioneCorrente.IsOpenPopupSospeso = true;
        }

        private void TavoliContoSospesoSeleziona()
        {
            //		Per perimetro abbiamo bisogno di una copia.
            Model.Clifor clifor = ParametriGestioneCorrente.SospesoCorrente.Clone() as Model.Clifor;

            // The clone becomes the bill's customer and sets IdCliente. The bill's payment and
            // open-item lists are then replaced by empty collections. The single-match path in
            // TavoliContoSospesoTrova does not reset them.
            ParametriGestioneCorrente.IsOpenPopupSospeso = false;
            ParametriGestioneCorrente.CassaCorrente.ClienteFornitore = clifor;
            ParametriGestioneCorrente.CassaCorrente.IdCliente = clifor.Id;
            ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.DescrizioneTipoCliente = ListaTipiClientiHotel.FirstOrDefault(z => z.Id == ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.htlTipoCliente).Descrizione;
            ParametriGestioneCorrente.CassaCorrente.ListaIncassi = new ObservableCollection<Model.Cassaincassi>();
            ParametriGestioneCorrente.CassaCorrente.ListaSospesi = new ObservableCollection<Model.Partite>();
        }

        /// <summary>
        /// Only opens the popup; TavoliContoSospesiTipoClienteHotel applies the choice.
        /// </summary>
        private void TavoliContoOpenSospesiTipoClienteHotel()
        {
            ParametriGestioneCorrente.IsOpenPopupSospesoTipoClienteHotel = true;
        }

        /// <summary>
        /// Copies both the Id and the description of the chosen type, so the customer's code and
        /// its shown text stay in step.
        /// </summary>
        private void TavoliContoSospesiTipoClienteHotel()
        {
            ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.htlTipoCliente = ParametriGestioneCorrente.SospesiTipoClienteHotel.Id;
            ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.DescrizioneTipoCliente = ParametriGestioneCorrente.SospesiTipoClienteHotel.Descrizione;
            ParametriGestioneCorrente.IsOpenPopupSospesoTipoClienteHotel = false;
        }

        #endregion

        #region 	Altre procedure
        /// <summary>
        /// Clears the current room, its guest and the current entity, then passes 0 and an empty
        /// description to ImpostaCameraEntitaTavoliGestione.
        /// </summary>
        internal void CancellaEntita()
        {
            ParametriGestioneCorrente.CameraCorrente = null;
            ParametriGestioneCorrente.OspiteCamera = null;
            ParametriGestioneCorrente.EntitaCorrente = null;
            ImpostaCameraEntitaTavoliGestione(0, string.Empty);
        }
        #endregion

        #region Canale
        /// <summary>
        /// Clearing goes through ImpostaCanale with a null Id, so it is persisted and the page is
        /// left just as when a channel is set.
        /// </summary>
        private void TavoliCanaleCancella()
        {
            ImpostaCanale(null, string.Empty);
        }

        private bool CanControllaCanale()
        {
            return ParametriGestioneCorrente.CanaleCorrente != null;
        }

        /// <summary>
        /// Only reachable when CanControllaCanale has confirmed that CanaleCorrente is not null.
        /// </summary>
        private void ControllaCanale()
        {
            ImpostaCanale(ParametriGestioneCorrente.CanaleCorrente.Id, ParametriGestioneCorrente.CanaleCorrente.Descrizione);
        }

        /// <summary>
        /// Writes the channel Id onto the charge-point record and its description into the
        /// parameters, persists the record, then leaves with Esci.
        /// </summary>
        private void ImpostaCanale(int? idcanale, string descrizionecanale)
        {
            ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdCanali = idcanale;
            ParametriGestioneCorrente.DescrizioneCanale = descrizionecanale;
            provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);
            Esci();
        }
        #endregion

        #region Tavoli|Ordinazione

        private bool CanTavoliOrdinazioneSepara()
        {
            return OrdinatoCorrente != null;
        }

        /// <summary>
        /// Flips the current line's swSepara flag on each call.
        /// </summary>
        private void TavoliOrdinazioneSepara()
        {
            if (!OrdinatoCorrente.swSepara)
                OrdinatoCorrente.swSepara = true;
            else
                OrdinatoCorrente.swSepara = false;
        }

        private bool CanTavoliOrdinazioneRiepilogoComande()
        {
            return OrdinatoCorrente != null;
        }

        /// <summary>
        /// Both the ticket summary and the bill run GestioneStampaAddebito(true) first. They differ
        /// only in the key passed to TavoliScelta.
        /// </summary>
        private void TavoliOrdinazioneRiepilogoComande()
        {
            GestioneStampaAddebito(true);
            TavoliScelta("RiepilogoComande");
        }

        private bool CanTavoliOrdinazioneEmissioneConto()
        {
            return OrdinatoCorrente != null;
        }

        private void TavoliOrdinazioneEmissioneConto()
        {
            GestioneStampaAddebito(true);
            TavoliScelta("Conto");
        }

        /// <summary>
        /// Notes need a current line that has a service.
        /// </summary>
        private bool CanTavoliOrdinazioneNote()
        {
            return OrdinatoCorrente != null && OrdinatoCorrente.Servizio != null;
        }

        /// <summary>
        /// The annotation catalogue is loaded once and then reused. The current and selected notes
        /// are cleared on each opening, so the page starts with nothing selected.
        /// </summary>
        private void TavoliOrdinazioneNote()
        {
            if (ListaAnnotazioni == null)
                ListaAnnotazioni = provider.CaricaAnnotazioni();
            OrdinatoNotaCorrente = null;
            OrdinatoNotaSelezionatoCorrente = null;
            InfoPage.VediPage<UCGestionePuntiAddebitoTavoliOrdinazioniNote>(ListaUC, this);
        }

        /// <summary>
        /// Reuses the line's note with the same IdAnnotazioni when there is one, leaving its
        /// quantity unchanged. Otherwise it adds a new note with quantity 1 and Tipo "N", with
        /// VerificaQuantita handled by OrdinatoNotaCorrente_VerificaQuantita. AnnotazioneCorrente
        /// must be set before this runs.
        /// </summary>
        private void CaricaNote()
        {
            if (OrdinatoCorrente.ListaAddebitiAnnotazioni == null)
                OrdinatoCorrente.ListaAddebitiAnnotazioni = new ObservableCollection<Model.Addebitiannotazioni>();
            OrdinatoNotaCorrente = OrdinatoCorrente.ListaAddebitiAnnotazioni.FirstOrDefault(z => z.IdAnnotazioni == AnnotazioneCorrente.Id);
            if (OrdinatoNotaCorrente == null)
            {
                OrdinatoNotaCorrente = new Model.Addebitiannotazioni();
                OrdinatoCorrente.ListaAddebitiAnnotazioni.Add(OrdinatoNotaCorrente);
                OrdinatoNotaCorrente.VerificaQuantita += OrdinatoNotaCorrente_VerificaQuantita;
                OrdinatoNotaCorrente.IdAnnotazioni = AnnotazioneCorrente.Id;
                OrdinatoNotaCorrente.Descrizione = AnnotazioneCorrente.Descrizione;
                OrdinatoNotaCorrente.Valore = AnnotazioneCorrente.Valore;
                OrdinatoNotaCorrente.Quantita = 1;
                OrdinatoNotaCorrente.Tipo = "N";
            }
        }

        //	La quantità massima possibile è il pezzo intero altrimenti errori.
        //	Inoltre la lista viene ricreata per fare scattare la proprietà a video.
        private void OrdinatoNotaCorrente_VerificaQuantita(object sender, EventArgs e)
        {
            // Notes with quantity 0 are dropped, and larger quantities are capped at the line's
            // quantity. For example, on a line of 2, a note of 5 becomes 2, and a note of 0 is
            // removed.
            OrdinatoCorrente.VisibilityAnnotazioni = Visibility.Hidden;
            var lista = OrdinatoCorrente.ListaAddebitiAnnotazioni;
            OrdinatoCorrente.ListaAddebitiAnnotazioni = new ObservableCollection<Model.Addebitiannotazioni>();
            foreach (var item in lista.Where(z => z.Quantita != 0))
            {
                if (item.Quantita > OrdinatoCorrente.Quantita)
                    item.Quantita = OrdinatoCorrente.Quantita;
                OrdinatoCorrente.ListaAddebitiAnnotazioni.Add(item);
            }

            // With no current note the method stops here, after the list has been rebuilt.
            if (OrdinatoNotaCorrente == null)
                return;

            //	Cancelliamo se 0.
            if (OrdinatoNotaCorrente.Quantita == 0)
                OrdinatoNotaCorrente = null;
            // The notes are shown again only when at least one note is left after the rebuild.
            if (OrdinatoCorrente.ListaAddebitiAnnotazioni.Count() > 0)
                OrdinatoCorrente.VisibilityAnnotazioni = Visibility.Visible;
        }

        /// <summary>
        /// The note picked in the list becomes the note being edited.
        /// </summary>
        private void CaricaOrdinatoNotaSelezionato()
        {
            OrdinatoNotaCorrente = OrdinatoNotaSelezionatoCorrente;
        }

        /// <summary>
        /// Rebuilds ListaOrdinato from every stored line of the given ticket number. The charge
        /// point and its settings are taken from the ticket's first line.
        /// </summary>
        private void TavoliOrdinazioneModifica(int comanda)
        {
            ListaOrdinato.Clear();
            ParametriGestioneCorrente.NumeroComanda = comanda;
            var recordperparametrigestione = ListaComandeTutte.FirstOrDefault(z => z.Comanda == comanda);
            // The charge point and bridator settings come from the first line of the ticket. All bridator
            // lines are expected to share IdPuntiAddebito.
            ParametriGestioneCorrente.GestionePuntiAddebitoCorrente = ListaGestionePuntiAddebito.FirstOrDefault(z => z.IdPuntiAddebito == recordperparametrigestione.IdPuntiAddebito);
            ParametriGestioneCorrente.PuntoAddebitoCorrente = ListaPuntiAddebito.FirstOrDefault(z => z.Id == recordperparametrigestione.IdPuntiAddebito);

            foreach (var record in ListaComandeTutte.Where(z => z.Comanda == comanda))
            {
                GestionePuntiAddebito.Model.Ordinato ore = new GestionePuntiAddebito.Model.Ordinato();
                // The service is found by joining the trimmed Servizio and DescrizioneVariabile
                // with a space and comparing the result with the trimmed stored description. For
                // example, "Acqua" and "naturale" match "Acqua naturale". The matching catalogue
                // entry is cloned before its description fields and Tipo are overwritten.
                ore.Servizio = ListaServiziReparti.FirstOrDefault(z => z.Servizio.Trim() + " " + z.DescrizioneVariabile.Trim() == record.DescrizioneServizio.Trim()).Clone() as GestionePuntiAddebito.Model.ServiziReparti;
                ore.Servizio.DescrizioneServizio = record.DescrizioneServizio;
                if (!string.IsNullOrEmpty(record.DescrizioneVariabile))
                    ore.Servizio.DescrizioneVariabileServizio = record.DescrizioneVariabile;
                ore.Servizio.Tipo = record.GPATipo;
                ore.Quantita = record.Quantita;
                ore.swSepara = false;
                ore.ComandaOrdine = record.ComandaOrdine;
                ore.swComandaSegue = record.swComandaSegue;
                ore.VisibilityAnnotazioni = Visibility.Hidden;
                // A null ComandaSeparazione leaves swSepara false.
                if (record.ComandaSeparazione != null)
                    ore.swSepara = record.ComandaSeparazione.Value;
                // The stored notes are rebuilt as new objects field by field, each with the
                // VerificaQuantita handler attached. Notes are shown whenever the stored list is
                // not null, even if it is empty.
                if (record.ListaAddebitiAnnotazioni != null)
                {
                    ore.ListaAddebitiAnnotazioni = new ObservableCollection<GestionePuntiAddebito.Model.Addebitiannotazioni>();
                    ore.VisibilityAnnotazioni = Visibility.Visible;
                    foreach (var item in record.ListaAddebitiAnnotazioni)
                    {
                        GestionePuntiAddebito.Model.Addebitiannotazioni addebitiann = new GestionePuntiAddebito.Model.Addebitiannotazioni();
                        addebitiann.Id = item.Id;
                        addebitiann.IdAnnotazioni = item.IdAnnotazioni;
                        addebitiann.Descrizione = item.Descrizione;
                        addebitiann.Quantita = item.Quantita;
                        addebitiann.Valore = item.Valore;
                        addebitiann.Tipo = item.Tipo;
                        addebitiann.VerificaQuantita += OrdinatoNotaCorrente_VerificaQuantita;
                        ore.ListaAddebitiAnnotazioni.Add(addebitiann);
                    }
                }
                ListaOrdinato.Add(ore);

                // Calcolo Totale
                ore.CalcolaTotaleOrdinato += OrdinatoCorrente_CalcolaTotaleOrdinato;
                // Prezzo is assigned only after the line is in ListaOrdinato and
                // CalcolaTotaleOrdinato has a handler, so a total computed when the price changes
                // already sees the line.
                ore.Prezzo = record.Valore;
            }

            // Leaves with Esci(2) and then shows the bar page with the rebuilt order.
            Esci(2);
            VediPageUCGestionePuntiAddebitoBar();
        }

        #endregion
    }
}
