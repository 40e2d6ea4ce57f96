/*
 * Sets up the reservation view model: the constructor loads lookup lists, builds fixed code lists,
 * and picks default filter values and section visibility from hotel data and the licence code in
 * InfoGlobali.LicenzaUso. GetPrenotazioni then runs the reservation query on a BackgroundWorker.
 * bw_DoWork reads the current filter properties, replaces ListaPrenotazioni and builds a totals
 * string. swAbilitaElenco is false while the load runs and goes back to true only when the query
 * and totals finish. Setting swRichiamoEsterno to true stops GetPrenotazioni from starting any
 * load.
 */
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// When true, GetPrenotazioni returns at once, without clearing ItemCorrente or querying.
        /// </summary>
        public bool swRichiamoEsterno = false;      
        /// <summary>
        /// Filter dates start at DateTime.MinValue instead of null; bw_DoWork tests the start date
        /// with FunzioniNumeriche.IsNullOrZero.
        /// </summary>
        private DateTime? datainiziofiltro = DateTime.MinValue;
        private DateTime? datafinefiltro = DateTime.MinValue;
        public bool NuovoItem = false;
        private Visibility componentecancellabile = Visibility.Hidden;
        private Visibility visibilitaacconti = Visibility.Hidden;
        private Visibility visibilitapreventivi = Visibility.Hidden;
        private DateTime? datainiziopreventivi = DateTime.MinValue;
        private DateTime? datafinepreventivi = DateTime.MinValue;
        /// <summary>
        /// Default adult count for the quote section.
        /// </summary>
        private int numeroadultipreventivi = 2;
        private string descrizioneaggiornamentostorico = "Libere";

        public PrenotazioniVVM(PrenotazioniProvider provider)
        {
            this.provider = provider;
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            ListaSesso = GestoreTabelle.GetTabelle("SESSO");
            ListaTipoSoggetto = GestoreTabelle.GetTabelle(6);
            ListaTipiCancellazione = GestoreTabelle.GetTabelle(133);            
            ListaTipiIndirizzi = GestoreTabelle.GetTabelle(8, ValoreNullo.NonData);
            // The refresh command passes true to Aggiorna, and AbilitaAggiornaCommand decides
            // whether it is enabled; the preconto command below is always enabled.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(true), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o =>Cancella() , o => AbilitaCancellaCommand());
            PrecontoCommand = new DelegateCommand(o => Preconto(), o => true);
            ListaTipologiaRid = GestoreTabelle.GetTabelle(19, OrdineTabelle.Codice, ValoreNullo.NonData);
            ListaClifor = provider.GetClifor();
            // The deposits section becomes visible if any customer/supplier has a non-null,
            // non-zero htlGiorniAnticipoAcconto, or if the hotel has a cancellation policy id.
            // Otherwise it keeps the Hidden value from its field initializer.
            if(ListaClifor.FirstOrDefault(x=>x.htlGiorniAnticipoAcconto != null && x.htlGiorniAnticipoAcconto != 0)!= null || DatiGeneraliHotel.IdCancellationPolicy != null) VisibilitaAcconti = Visibility.Visible;
            ListaAnagraficaTutte = new ObservableCollection<Anagrafica>(GestioneAnagraficaProvider.GetAnagrafiche(false).OrderBy(o => o.RagionprineVane));
            // Keeps only natural persons from the full list, in the RagionprineVane order already
            // applied to ListaAnagraficaTutte.
            ListaAnagrafica = new ObservableCollection<Anagrafica>(ListaAnagraficaTutte.Where(x => x.PersonaFisica == true));
            ListaCanaliFiltro = provider.GetCanali("C");
            // The filter list keeps the channel with Id 0, but the editing list drops it. The
            // email channel filter further down is built from this filtered list.
            ListaCanali = new ObservableCollection<Canali>(ListaCanaliFiltro.Where(x => x.Id != 0));
            ListaMercati = provider.GetCanali("M");
            ListaListiniCompleta = provider.GetCtrHotel(false);
            ListaListiniPortali = provider.GetCtrHotel(true);
            ListaColori = Varie.GetColori();
            ListaStatoCompleta = GestoreTabelle.GetTabelle("STATOPRENOT");
            ListaNotePrenotazione = provider.GetAnnotazioni(6, "PE");
            ListaNoteConto = provider.GetAnnotazioni(6, "CO");
            ListaNoteRistorante = provider.GetAnnotazioni(6, "RI");
            ListaNoteGovernante = provider.GetNoteGovernante();
            ListaPreparazioneCamere = provider.GetAnnotazioni(6, "PC");
            // An empty Annotazioni at index 0 gives a blank choice for room preparation.
            ListaPreparazioneCamere.Insert(0, new Annotazioni());
            ListaTipiCambio = provider.GetTipiCambio();
            ListaTipiPasto = GestoreTabelle.GetTabelle("TIPIPASTI", OrdineTabelle.N_Ordinamento, ValoreNullo.NonData);
            // Only type "C" room types are kept. swObsoleto != true counts a null flag as active.
            // Sorting is by Ordine, then Codice.
            ListaTipologieCamere = new ObservableCollection<Tipologierisorse>(provider.GetTipologie().Where(x => x.Tipo == "C" && x.swObsoleto != true).OrderBy(o => o.Ordine).ThenBy(o => o.Codice));
            ListaCamere = new ObservableCollection<Risorse>(provider.GetCamere().OrderBy(o => o.Ordine).ThenBy(t => t.Codice));
            ListaRisorse = new ObservableCollection<Risorse>(provider.GetRisorse().OrderBy(o => o.Descrizione).ThenBy(t => t.Codice));
            ListaComuni = RicercaComuneProvider.ListaComuni;
            ListaComuniNascita = RicercaComuneProvider.ListaComuniNascita;
            ListaNazioni = RicercaComuneProvider.GetNazioni();
            // The cancelled-status code "CC" is left out of the status filter. The following lines
            // preselect CO, AC and OP. First throws InvalidOperationException if any of these
            // codes is missing from the STATOPRENOT table.
            ListaStatoFiltro = new ObservableCollection<Tabelle>(ListaStatoCompleta.Where(x => x.Codice != "CC"));
            ListaStatoFiltro.First(x => x.Codice == "CO").Selezionato = true;
            ListaStatoFiltro.First(x => x.Codice == "AC").Selezionato = true;
            ListaStatoFiltro.First(x => x.Codice == "OP").Selezionato = true;
            // Licence "116" also preselects status LA.
            if (InfoGlobali.LicenzaUso == "116") ListaStatoFiltro.First(x => x.Codice == "LA").Selezionato = true;
            ListaAddebito = GestoreTabelle.GetTabelle("ADDEBITOHOTEL", OrdineTabelle.Descrizione);
            // Fixed charge bases: per room (C), per person (P), per 1 to 9 persons, and forfait
            // (F).
            ListaTipiAddebito = new ObservableCollection<Tabelle>();
            ListaTipiAddebito.Add(new Tabelle { Codice = "C", Descrizione = "CAMERA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "P", Descrizione = "PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "1", Descrizione = "1 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "2", Descrizione = "2 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "3", Descrizione = "3 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "4", Descrizione = "4 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "5", Descrizione = "5 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "6", Descrizione = "6 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "7", Descrizione = "7 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "8", Descrizione = "8 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "9", Descrizione = "9 PERSONA" });            
            ListaTipiAddebito.Add(new Tabelle { Codice = "F", Descrizione = "FORFAIT" });
            // The discount variant starts with an empty code meaning all persons and has no C, P
            // or F entries.
            ListaTipiAddebitoSconti = new ObservableCollection<Tabelle>();
            ListaTipiAddebitoSconti.Add(new Tabelle { Codice = "", Descrizione = "TUTTI" });
            ListaTipiAddebitoSconti.Add(new Tabelle { Codice = "1", Descrizione = "1 PERSONA" });
            ListaTipiAddebitoSconti.Add(new Tabelle { Codice = "2", Descrizione = "2 PERSONA" });
            ListaTipiAddebitoSconti.Add(new Tabelle { Codice = "3", Descrizione = "3 PERSONA" });
            ListaTipiAddebitoSconti.Add(new Tabelle { Codice = "4", Descrizione = "4 PERSONA" });
            ListaTipiAddebitoSconti.Add(new Tabelle { Codice = "5", Descrizione = "5 PERSONA" });
            ListaTipiAddebitoSconti.Add(new Tabelle { Codice = "6", Descrizione = "6 PERSONA" });
            ListaTipiAddebitoSconti.Add(new Tabelle { Codice = "7", Descrizione = "7 PERSONA" });
            ListaTipiAddebitoSconti.Add(new Tabelle { Codice = "8", Descrizione = "8 PERSONA" });
            ListaTipiAddebitoSconti.Add(new Tabelle { Codice = "9", Descrizione = "9 PERSONA" });
            ListaTipiAcconto = new ObservableCollection<Tabelle>();
            ListaTipiAcconto.Add(new Tabelle { Codice = "RF", Descrizione = "RICEVUTA FISCALE" });
            ListaTipiAcconto.Add(new Tabelle { Codice = "FT", Descrizione = "FATTURA" });
            ListaTipiAcconto.Add(new Tabelle { Codice = "CP", Descrizione = "CAPARRA" });
            ListaTipiAcconto.Add(new Tabelle { Codice = "ID", Descrizione = "INCASSO DEPOSITO" });
            ListaTipiAcconto.Add(new Tabelle { Codice = "DC", Descrizione = "DEPOSITO CAUZIONALE" });

            ListaTipiDocumentoConto = new ObservableCollection<Tabelle>();
            // An entry with a null code and empty text lets the account document type be left
            // unset.
            ListaTipiDocumentoConto.Add(new Tabelle { Codice = null, Descrizione = "" });
            ListaTipiDocumentoConto.Add(new Tabelle { Codice = "RF", Descrizione = "RF" });
            ListaTipiDocumentoConto.Add(new Tabelle { Codice = "FT", Descrizione = "FT" });

            ListaTipiPenali = new ObservableCollection<Tabelle>();
            ListaTipiPenali.Add(new Tabelle { Codice = "RF", Descrizione = "RICEVUTA FISCALE" });
            ListaTipiPenali.Add(new Tabelle { Codice = "FT", Descrizione = "FATTURA" });
            ListaTipiIncasso = provider.GetTipiIncasso();
            ListaTipiIncassoNull = provider.GetTipiIncasso();
            // The placeholder has only Descrizione set, so it has no id and marks an undefined
            // payment type.
            ListaTipiIncassoNull.Insert(0, new Tipiincassi { Descrizione = "non definito" });
            ListaServizi = provider.GetServizi();
            // Arrangements are the services with htlTipoServizio "A". The filter reads the field
            // listaservizi, so it depends on the ListaServizi assignment on the previous line
            // having filled that field.
            ListaArrangiamenti =new ObservableCollection<Servizi>(listaservizi.Where(z => z.htlTipoServizio == "A"));
            ListaSconti = provider.GetSconti();
            ListaRepartiCompleta = provider.GetReparti();
            ListaDefinizioniStandard = new ObservableCollection<Tabelle>();
            ListaDefinizioniStandard.Add(new Tabelle { Codice = "CS", Descrizione = "Extras separati" });
            ListaDefinizioniStandard.Add(new Tabelle { Codice = "CU", Descrizione = "Conto unico" });
            ListaDefinizioniStandard.Add(new Tabelle { Codice = "CA", Descrizione = "Soggiorno per conto - Extras cliente" });
            ListaDefinizioniStandard.Add(new Tabelle { Codice = "AE", Descrizione = "Soggiorno+extras per conto - Extras cliente" });
            ListaDefinizioniStandard.Add(new Tabelle { Codice = "FC", Descrizione = "Full credit" });
            ListaTipiStampaCancellazioni = new ObservableCollection<Tabelle>();
            ListaTipiStampaCancellazioni.Add(new Tabelle { Codice = "D", Descrizione = "DETTAGLIO" });
            ListaTipiStampaCancellazioni.Add(new Tabelle { Codice = "A", Descrizione = "AGENZIE" });
            ListaTipiStampaCancellazioni.Add(new Tabelle { Codice = "N", Descrizione = "ACCONTI" });
            // The cancellation print type defaults to the first entry, DETTAGLIO.
            TipoStampaCancellazione = ListaTipiStampaCancellazioni[0];
            ListaStruttureRicettive = provider.GetStruttureRicettive();
            // If no current structure is set (null or zero), the first structure becomes current.
            // Licence "17" always forces the first one. First throws if the provider returns no
            // structures.
            if (FunzioniNumeriche.IsNullOrZero(InfoGlobali.IdStrutturaRicettivaCorrente)) InfoGlobali.IdStrutturaRicettivaCorrente = ListaStruttureRicettive.First().Id;
            if (InfoGlobali.LicenzaUso == "17") InfoGlobali.IdStrutturaRicettivaCorrente = ListaStruttureRicettive.First().Id;
            ListaStruttureRicettiveFiltro =new ObservableCollection<Strutturericettive>(ListaStruttureRicettive);            
            // For licence "463" the filter preselects the first real structure. This line runs
            // before the "TUTTE" entry is inserted at index 0, so index 0 is still a real
            // structure here.
            if (InfoGlobali.LicenzaUso=="463") IdStrutturaRicettivaFiltro = ListaStruttureRicettiveFiltro[0].Id;
            // The "TUTTE" entry, with a null Id, is added only when there is more than one
            // structure. With a single structure, the filter lists just that structure.
            if (ListaStruttureRicettive.Count() > 1) ListaStruttureRicettiveFiltro.Insert(0, new Strutturericettive { Id = null, Descrizione = "TUTTE" });
            // Tax exemptions are loaded for the first structure only. Id.Value throws if that
            // structure's Id is null.
            ListaEsenzioni= provider.CaricaEsenzioniTax(ListaStruttureRicettive.First().Id.Value);
            IconaCalendario = Varie.CaricaImmagine("calendar.ico");
            // Days before assignment come from hotel settings, default to 7 when unset, and are
            // capped at 14. For example, a stored 20 becomes 14 and a stored 5 stays 5.
            int? g =VarieHotel.GetObviTix().GiorniPrecedentiAssegnazione;
            GiorniPreAssegnazione = g == null ? 7 : g.Value;
            if (GiorniPreAssegnazione > 14) GiorniPreAssegnazione = 14;
            // Licence "92" opens on the current work day: both filter dates are set to DataLavoro,
            // and only arrivals are shown.
            if (InfoGlobali.LicenzaUso == "92") {
                DataInizioFiltro = DatiGeneraliHotel.DataLavoro;
                DataFineFiltro = DatiGeneraliHotel.DataLavoro;
                swSoloDateArrivo = true;
            }
           
            ListaVoliArrivo = provider.GetVoli("A");
            ListaVoliPartenza = provider.GetVoli("P");
            ListaTipiPoliticheCompleta = provider.GetPolitiche();
            ListaMetodiCancellazione = provider.GetMetodiCancellazione();
            // The quotes section is shown only when at least one portal price list exists.
            if (ListaListiniPortali.Count() != 0) VisibilitaPreventivi = Visibility.Visible;
            ListaTipoDate = new ObservableCollection<Tabelle>();
            ListaTipoDate.Add(new Tabelle { Codice = "I", Descrizione = "INSERIMENTO" });
            ListaTipoDate.Add(new Tabelle { Codice = "C", Descrizione = "CONTATTO" });
            ListaTipoDate.Add(new Tabelle { Codice = "D", Descrizione = "DATE IMPEGNATE" });
            ListaTipoDate.Add(new Tabelle { Codice = "R", Descrizione = "DA CONTATTARE" });
            TipoDatePreventivi = ListaTipoDate.FirstOrDefault();            
            ListaStatoPreventivoFiltro = new ObservableCollection<Tabelle>();
            // Only open quotes are preselected, while every contact type below starts selected.
            ListaStatoPreventivoFiltro.Add(new Tabelle { Selezionato = true, Codice = "A", Descrizione = "APERTO" });
            ListaStatoPreventivoFiltro.Add(new Tabelle { Selezionato = false, Codice = "C", Descrizione = "CHIUSO" });
            ListaStatoPreventivoFiltro.Add(new Tabelle { Selezionato = false, Codice = "S", Descrizione = "SOSPESO" });
            ListaStatoPreventivoFiltro.Add(new Tabelle { Selezionato = false, Codice = "P", Descrizione = "CONFERMATO" });
            ListaTipiContatto = new ObservableCollection<Tabelle>();
            ListaTipiContatto.Add(new Tabelle { Selezionato = true, Codice = "E", Descrizione = "E-MAIL" });
            ListaTipiContatto.Add(new Tabelle { Selezionato = true, Codice = "T", Descrizione = "TELEFONO" });
            ListaTipiContatto.Add(new Tabelle { Selezionato = true, Codice = "V", Descrizione = "VISITA" });
            swAbilitatoModificaPrezzi = LibreriaHotelProvider.VerificaAbilitazioneModificaPrezzi();
            ListaTipiDocumenti = GestoreTabelle.GetTabelle("TIPIDOCUMENTI");
            TipoIncassoBonusVacanza = provider.GetTipoIncassoBonusVacanza();
            ListaTipoDateEmail = new ObservableCollection<Tabelle>();
            ListaTipoDateEmail.Add(new Tabelle { Codice = "I", Descrizione = "INSERIMENTO" });
            ListaTipoDateEmail.Add(new Tabelle { Codice = "A", Descrizione = "ARRIVO" });
            TipoDateEmail = ListaTipoDateEmail.FirstOrDefault();
            ListaCanaliEmailFiltro = new ObservableCollection<Tabelle>();
            // Channels are copied into Tabelle items with only Id and Descrizione, for the email
            // filter. Because the source is ListaCanali, the Id 0 channel is not included.
            foreach (Canali item in ListaCanali) {
                ListaCanaliEmailFiltro.Add(new Tabelle { Id = item.Id,  Descrizione = item.Descrizione });
            }
            InterfacciamentiPO = provider.GetInterfacciamenti("PO");
        }
        internal void GetPrenotazioni()
        {
            if (swRichiamoEsterno) return;
            // The current item is cleared before the list is reloaded, so a selection from the old
            // list is not kept.
            ItemCorrente = null;
            // A new BackgroundWorker is created and wired on every call. The query runs on a
            // thread-pool thread. RunWorkerCompleted is raised on the synchronization context
            // captured when RunWorkerAsync is called, which in WPF is the UI thread if the call
            // comes from there.
            var _bw = new BackgroundWorker();
            _bw.DoWork += new DoWorkEventHandler(bw_DoWork);
            _bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(_bw_RunWorkerCompleted);
            _bw.RunWorkerAsync();
        }
        private void bw_DoWork(object sender, DoWorkEventArgs e)
        {
            // The list stays disabled during the load. If the provider throws, the line that
            // re-enables it is not reached, and BackgroundWorker passes the exception to the
            // completed handler in e.Error.
            swAbilitaElenco = false;
            // The list is emptied first, so the old reservations disappear while the query runs.
            ListaPrenotazioni = new ObservableCollection<Prenotazioni.Model.Prenotazioni>();
            DateTime? DataInizioFiltroTemp = DataInizioFiltro;
            // If the start date is null/zero and the only selected status is "EA", the work date
            // is used as the start. For example, with only EA selected and no start date, the
            // query starts from DataLavoro. The filter property itself is left unchanged.
            if (FunzioniNumeriche.IsNullOrZero<DateTime?>(DataInizioFiltroTemp) && ListaStatoFiltro.Where(x => x.Selezionato).Count() == 1 && ListaStatoFiltro.Where(x => x.Selezionato).First().Codice == "EA") DataInizioFiltroTemp = DatiGeneraliHotel.DataLavoro;
            ListaPrenotazioni = provider.GetPrenotazioni(DataInizioFiltroTemp, DataFineFiltro, DescrizioneFiltro, CliforFiltro, ReferenteFiltro, MercatoFiltro, CanaleFiltro, ListaStatoFiltro, IdStrutturaRicettivaFiltro, swCamereDaAssegnare, VoucherFiltro, swSoloDateArrivo, swSoloScadute, swSoloGruppi, TipologiaFiltro, RisorsaFiltro, IntermediarioFiltro, PackageFiltro);
            InfoTotaliPrenotazioni = string.Empty;
            // With no results the totals text stays empty.
            if (ListaPrenotazioni.Count() > 0)
            {
                // Sum over int? ignores null values. For example, rooms of 2, null and 1 give 3,
                // and the text reads "Totali prenotazioni 3 -camere 3 -ospiti …".
                int? totalecamere = ListaPrenotazioni.Select(z => z.TotaleCamere).Sum();
                int? totaleospiti = ListaPrenotazioni.Select(z => z.TotaleOspiti).Sum();
                InfoTotaliPrenotazioni = "Totali prenotazioni " + ListaPrenotazioni.Count().ToString() + " -camere " + totalecamere.ToString() + " -ospiti " + totaleospiti.ToString();
            };
            swAbilitaElenco = true;
        }
    }
}
