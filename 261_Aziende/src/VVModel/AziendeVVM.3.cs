using Aziende.DataAccess;
using Aziende.Model;
using Controlli;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.ControlliTelematici;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Microsoft.EntityFrameworkCore;
using Libreria.VerificaFiscale;
using Libreria.PaghePdf;
using System.Xml.Serialization;
using static System.Net.Mime.MediaTypeNames;
using static Libreria.GestioneDB;
using LibreriaWS;
using static Libreria.GestioneTabelle.GestoreTabelle;

namespace Aziende.VVModel
{
    public partial class AziendeVVM : ZENRELORModel
    {
        #region PannelloBottoni

        /// <summary>
        /// Keys are panel names such as "Aziende". Each value records that the panel has been
        /// opened.
        /// </summary>
        private Dictionary<string, bool> dctUCPannello = new Dictionary<string, bool>();

        #endregion

        #region costruttore
        public AziendeVVM(AziendeProvider provider)
        {
            this.provider = provider;
            LSesso = this.provider.GetSesso();
            LTipoSoggetto = this.provider.GetTipoSoggetto();
            LTipiIndirizzi = this.provider.GetTipiIndirizzi();

            // Close and Exit are always enabled. Exit steps back through the stack of user
            // controls, while Close shuts the whole page.
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            // New and Search are enabled by the same condition as Delete.
            NuovaAziendeCommand = new DelegateCommand(o => NuovaAziende(), o => CanCancellaAziende());
            RicercaAziendeCommand = new DelegateCommand(o => RicercaAziende(), o => CanCancellaAziende());
            AggiornaAziendeCommand = new DelegateCommand(o => AggiornaAziende(), o => CanAggiornaAziende());
            CancellaAziendeCommand = new DelegateCommand(o => CancellaAziende(), o => CanCancellaAziende());
            DomiciliazioneAttiAziendeCommand = new DelegateCommand(o => DomicAttiAziende(), o => true);
            CancDomiciliazioneAttiAziendeCommand = new DelegateCommand(o => CancDomicAttiAziende(), o => CanCancDomicAttiAziende());

            CambiaAnagraficaAziendaCommand = new DelegateCommand(o => CambiaAnagraficaAzienda(), o => true);

            // The list of municipalities is taken from RicercaComuneProvider. Nations are fetched
            // by a separate call.
            ListaComuni = RicercaComuneProvider.ListaComuni;
            ListaNazioni = RicercaComuneProvider.GetNazioni();

            NuovoAziendeCSCommand = new DelegateCommand(o => NuovoAziendeCS(), o => true);
            AggiornaAziendeCSCommand = new DelegateCommand(o => AggiornaAziendeCS(), o => CanAggiornaAziendeCS());
            CancellaAziendeCSCommand = new DelegateCommand(o => CancellaAziendeCS(), o => CanCancellaAziendeCS());
            // Attachments use the delete condition of the CS record, so they are enabled only when
            // that record can be deleted.
            AllegatiCSCommand = new DelegateCommand(o => GestioneAllegati(), o => CanCancellaAziendeCS());

            NuovoAziendeDACommand = new DelegateCommand(o => NuovoAziendeDA(), o => true);
            AggiornaAziendeDACommand = new DelegateCommand(o => AggiornaAziendeDA(), o => CanAggiornaAziendeDA());
            CancellaAziendeDACommand = new DelegateCommand(o => CancellaAziendeDA(), o => CanCancellaAziendeDA());

            NuovoAziendeCCCommand = new DelegateCommand(o => NuovoAziendeCC(), o => true);
            AggiornaAziendeCCCommand = new DelegateCommand(o => AggiornaAziendeCC(), o => CanAggiornaAziendeCC());
            CancellaAziendeCCCommand = new DelegateCommand(o => CancellaAziendeCC(), o => CanCancellaAziendeCC());

            NuovoAziendeCantieriCommand = new DelegateCommand(o => NuovoAziendeCantieri(), o => true);
            AggiornaAziendeCantieriCommand = new DelegateCommand(o => AggiornaAziendeCantieri(), o => CanAggiornaAziendeCantieri());
            CancellaAziendeCantieriCommand = new DelegateCommand(o => CancellaAziendeCantieri(), o => CanCancellaAziendeCantieri());

            NuovoAziendeAppaltiCommand = new DelegateCommand(o => NuovoAziendeAppalti(), o => true);
            AggiornaAziendeAppaltiCommand = new DelegateCommand(o => AggiornaAziendeAppalti(), o => CanAggiornaAziendeAppalti());
            CancellaAziendeAppaltiCommand = new DelegateCommand(o => CancellaAziendeAppalti(), o => CanCancellaAziendeAppalti());

            NuovoAziendeAppaltiCommesseCommand = new DelegateCommand(o => NuovoAziendeAppaltiCommesse(), o => true);
            AggiornaAziendeAppaltiCommesseCommand = new DelegateCommand(o => AggiornaAziendeAppaltiCommesse(), o => CanAggiornaAziendeAppaltiCommesse());
            CancellaAziendeAppaltiCommesseCommand = new DelegateCommand(o => CancellaAziendeAppaltiCommesse(), o => CanCancellaAziendeAppaltiCommesse());

            NuovoAziendeEntiCommand = new DelegateCommand(o => NuovoAziendeEnti(), o => true);
            AggiornaAziendeEntiCommand = new DelegateCommand(o => AggiornaAziendeEnti(), o => CanAggiornaAziendeEnti());
            CancellaAziendeEntiCommand = new DelegateCommand(o => CancellaAziendeEnti(), o => CanCancellaAziendeEnti());
            ComuneDAAziendeEntiCommand = new DelegateCommand(o => ComuneDAAziendeEnti(), o => true);

            IntegrazioneEntiCommand = new DelegateCommand(o => AziendaEntintegrazioni(), o => CanEntiIntegrazioni());
            CancellaEnteIntegrazioneCommand = new DelegateCommand(o => CancellaEnteIntegrazione(), o => CanCancellaEnteIntegrazione());
            AggiornaEnteIntegrazioneCommand = new DelegateCommand(o => AggiornaEnteIntegrazione(), o => CanAggiornaEnteIntegrazione());
            EsciIntegrazioneCommand = new DelegateCommand(o => EsciIntegrazione(), o => true);
            NuovoEnteIntegrazioneCommand = new DelegateCommand(o => NuovoEnteIntegrazione(), o => true);

            AziendeEntiReferenteCommand = new DelegateCommand(o => AziendeEntiReferente(), o => CanAziendeEntiReferente());
            NuovoEntiReferenteCommand = new DelegateCommand(o => NuovoEntiReferente(), o => true);
            AggiornaEntiReferenteCommand = new DelegateCommand(o => AggiornaEntiReferente(), o => CanAggiornaEntiReferente());
            CancellaEntiReferenteCommand = new DelegateCommand(o => CancellaEntiReferente(), o => CanCancellaEntiReferente());

            AziendeEntiRecCarattCommand = new DelegateCommand(o => RecuperoCaratteristiche(), o => true);

            NuovoAziendeInailPosizioniCommand = new DelegateCommand(o => NuovoAziendeInailPosizioni(), o => true);
            AggiornaAziendeInailPosizioniCommand = new DelegateCommand(o => AggiornaAziendeInailPosizioni(), o => CanAggiornaAziendeInailPosizioni());
            CancellaAziendeInailPosizioniCommand = new DelegateCommand(o => CancellaAziendeInailPosizioni(), o => CanCancellaAziendeInailPosizioni());

            NuovoAziendeInailPosizioniAnniCommand = new DelegateCommand(o => NuovoAziendeInailPosizioniAnni(), o => true);
            AggiornaAziendeInailPosizioniAnniCommand = new DelegateCommand(o => AggiornaAziendeInailPosizioniAnni(), o => CanAggiornaAziendeInailPosizioniAnni());
            CancellaAziendeInailPosizioniAnniCommand = new DelegateCommand(o => CancellaAziendeInailPosizioniAnni(), o => CanCancellaAziendeInailPosizioniAnni());

            NuovoAziendeInailArtigianiCommand = new DelegateCommand(o => NuovoAziendeInailArtigiani(), o => true);
            AggiornaAziendeInailArtigianiCommand = new DelegateCommand(o => AggiornaAziendeInailArtigiani(), o => CanAggiornaAziendeInailArtigiani());
            CancellaAziendeInailArtigianiCommand = new DelegateCommand(o => CancellaAziendeInailArtigiani(), o => CanCancellaAziendeInailArtigiani());

            NuovoAziendeInailContributiCommand = new DelegateCommand(o => NuovoAziendeInailContributi(), o => true);
            AggiornaAziendeInailContributiCommand = new DelegateCommand(o => AggiornaAziendeInailContributi(), o => CanAggiornaAziendeInailContributi());
            CancellaAziendeInailContributiCommand = new DelegateCommand(o => CancellaAziendeInailContributi(), o => CanCancellaAziendeInailContributi());

            NuovoAziendeSediCommand = new DelegateCommand(o => NuovoAziendeSedi(), o => true);
            AggiornaAziendeSediCommand = new DelegateCommand(o => AggiornaAziendeSedi(), o => CanAggiornaAziendeSedi());
            CancellaAziendeSediCommand = new DelegateCommand(o => CancellaAziendeSedi(), o => CanCancellaAziendeSedi());

            NuovoAziendeAttivitaCommand = new DelegateCommand(o => NuovoAziendeAttivita(), o => true);
            AggiornaAziendeAttivitaCommand = new DelegateCommand(o => AggiornaAziendeAttivita(), o => CanAggiornaAziendeAttivita());
            CancellaAziendeAttivitaCommand = new DelegateCommand(o => CancellaAziendeAttivita(), o => CanCancellaAziendeAttivita());
            RUAziendeAttivitaCommand = new DelegateCommand(o => RUAziendeAttivita(), o => true);

            NuovoAziendeAACommand = new DelegateCommand(o => NuovoAziendeAA(), o => true);
            AggiornaAziendeAACommand = new DelegateCommand(o => AggiornaAziendeAA(), o => CanAggiornaAziendeAA());
            CancellaAziendeAACommand = new DelegateCommand(o => CancellaAziendeAA(), o => CanCancellaAziendeAA());
            // Duplicating an annual-data record uses the delete condition, so it requires a record
            // that could be deleted.
            DuplicaAziendeAACommand = new DelegateCommand(o => DuplicaAziendaAA(), o => CanCancellaAziendeAA());
            ObbligatoAziendeAACommand = new DelegateCommand(o => ObbligatoAziendeAA(), o => true);
            CancObbligatoAziendeAACommand = new DelegateCommand(o => CancObbligatoAziendeAA(), o => CanCancObbligatoAziendeAA());
            DelegatoAziendeAACommand = new DelegateCommand(o => DelegatoAziendeAA(), o => true);
            CancDelegatoAziendeAACommand = new DelegateCommand(o => CancDelegatoAziendeAA(), o => CanCancDelegatoAziendeAA());

            ListaRegimiFiscaliFE = GetTabelle(Tabelle.TipoTab.RegimeFiscalePerFE, OrdineTabelle.Descrizione, ValoreNullo.No);
            // The solidarity funds are loaded from data files, not through GetTabelle like the
            // lookups around them.
            ListaFondiSolidarieta = CaricaDatiFiles<Tabelle, fondisolidarietainps>();

            NuovoAziendeACCommand = new DelegateCommand(o => NuovoAziendeAC(), o => true);
            AggiornaAziendeACCommand = new DelegateCommand(o => AggiornaAziendeAC(), o => CanAggiornaAziendeAC());
            CancellaAziendeACCommand = new DelegateCommand(o => CancellaAziendeAC(), o => CanCancellaAziendeAC());

            NuovoAziendeAECommand = new DelegateCommand(o => NuovoAziendeAE(), o => true);
            AggiornaAziendeAECommand = new DelegateCommand(o => AggiornaAziendeAE(), o => CanAggiornaAziendeAE());
            CancellaAziendeAECommand = new DelegateCommand(o => CancellaAziendeAE(), o => CanCancellaAziendeAE());

            Aggiorna770Command = new DelegateCommand(o => Aggiorna770(), o => true);
            Cancella770Command = new DelegateCommand(o => Cancella770(), o => true);

            AggiornaParcellazioneCommand = new DelegateCommand(o => AggiornaParcellazione(), o => true);
            CancellaParcellazioneCommand = new DelegateCommand(o => CancellaParcellazione(), o => CanCancellaParcellazione());

            ListaTributi = new ObservableCollection<Tabelle>();
            // A null code stands for "not managed". Code 1040 is the only tribute offered.
            ListaTributi.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Non gestito" });
            ListaTributi.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "1040", Descrizione = "1040" });

            ListaCodiciIva = provider.LeggiCodiciIva();
            ListaCausali770 = GetTabelle(Tabelle.TipoTab.Causali770, OrdineTabelle.Codice);
            ListaTipoCassa770 = GetTabelle(Tabelle.TipoTab.TipoCassa770, OrdineTabelle.Codice);
            ListaUfficioDogane = GetTabelle(Tabelle.TipoTab.UfficioDogane, OrdineTabelle.Codice, ValoreNullo.No);

            LTipiPresenze = new ObservableCollection<TipiPresenze>();
            // The ids 0 to 2 are the stored values. Their order matters to whatever reads them, so
            // changing an id changes the meaning of existing data.
            LTipiPresenze.Add(new TipiPresenze { Id = 0, Descrizione = "Normale" });
            LTipiPresenze.Add(new TipiPresenze { Id = 1, Descrizione = "Senza quadratura" });
            LTipiPresenze.Add(new TipiPresenze { Id = 2, Descrizione = "Da ore ord. libere" });

            TipiStagionali = new ObservableCollection<Tabelle>();
            // The single-letter codes are what gets stored. The descriptions can be reworded, but
            // changing a letter would orphan existing values.
            TipiStagionali.Add(new Tabelle { Codice = "T", Descrizione = "Stagionale assunto per attività di cui al D.P.R. n. 1525/1963" });
            TipiStagionali.Add(new Tabelle { Codice = "G", Descrizione = "Stagionale assunto dal 01.01.2013 al 31.12.2015, per attività definite da avvisi comuni e da CCNNLL stipulati entro il 31.12.2011" });
            TipiStagionali.Add(new Tabelle { Codice = "S", Descrizione = "Stagionale (restanti tipologie)" });
            TipiStagionali.Add(new Tabelle { Codice = "X", Descrizione = "Lavoratori Extra" });

            TipiMaturazioneFerie = new ObservableCollection<Tabelle>();
            // The empty first entry lets the accrual type be left blank. Holidays and permits
            // share the same codes O, G and N.
            TipiMaturazioneFerie.Add(new Tabelle { Codice = "", Descrizione = "" });
            TipiMaturazioneFerie.Add(new Tabelle { Codice = "O", Descrizione = "Ad ore" });
            TipiMaturazioneFerie.Add(new Tabelle { Codice = "G", Descrizione = "A giorni" });
            TipiMaturazioneFerie.Add(new Tabelle { Codice = "N", Descrizione = "Non Maturati" });

            TipiMaturazionePermessi = new ObservableCollection<Tabelle>();
            TipiMaturazionePermessi.Add(new Tabelle { Codice = "", Descrizione = "" });
            TipiMaturazionePermessi.Add(new Tabelle { Codice = "O", Descrizione = "Ad ore" });
            TipiMaturazionePermessi.Add(new Tabelle { Codice = "G", Descrizione = "A giorni" });
            TipiMaturazionePermessi.Add(new Tabelle { Codice = "N", Descrizione = "Non Maturati" });

            TipiSceltaTFR = GetTabelle(Tabelle.TipoTab.SceltaTFR, ValoreNullo.No);

            TipiRetribuzione = new ObservableCollection<Tabelle>();
            // As with the accrual lists, the blank entry allows no pay type. O, G and M are the
            // stored codes.
            TipiRetribuzione.Add(new Tabelle { Codice = "", Descrizione = "" });
            TipiRetribuzione.Add(new Tabelle { Codice = "O", Descrizione = "Oraria" });
            TipiRetribuzione.Add(new Tabelle { Codice = "G", Descrizione = "Giornaliera" });
            TipiRetribuzione.Add(new Tabelle { Codice = "M", Descrizione = "Mensile" });

            TipiOrariSettimanali = new ObservableCollection<Tabelle>();
            TipiOrariSettimanali.Add(new Tabelle { Codice = "", Descrizione = "" });
            // The codes are 5, 6 and A, stored as strings, not numbers.
            TipiOrariSettimanali.Add(new Tabelle { Codice = "5", Descrizione = "5 giorni LUN/VEN" });
            TipiOrariSettimanali.Add(new Tabelle { Codice = "6", Descrizione = "6 giorni" });
            TipiOrariSettimanali.Add(new Tabelle { Codice = "A", Descrizione = "Altro" });

            // Unlike the other lists this is a plain List, not an ObservableCollection, so later
            // changes to it are not announced to the bindings.
            TipiServiziOnline = new List<Tabelle>()
            {
                new Libreria.GestioneTabelle.Tabelle{ Codice = "", Descrizione = "" },
                new Libreria.GestioneTabelle.Tabelle{ Codice = "C", Descrizione = "Completo" },
                new Libreria.GestioneTabelle.Tabelle{ Codice = "D", Descrizione = "Invio Documenti" },
                new Libreria.GestioneTabelle.Tabelle{ Codice = "P", Descrizione = "Gestione Presenze" }
            };

            ListaTipoInvio = new ObservableCollection<Tabelle>();
            // A null code selects all send types. A and V restrict the choice to purchases or
            // sales.
            ListaTipoInvio.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "Tutti" });
            ListaTipoInvio.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "Acquisti" });
            ListaTipoInvio.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "V", Descrizione = "Vendite" });

            TipologieContrattuali = GetTabelle(Tabelle.TipoTab.TipoContratto);
            ListaCentriCosto = provider.GetCentriCosto();

            ListiniCedolini = provider.GetListiniCedolini();
            ListaDocumentiEC = GetTabelle(Tabelle.TipoTab.DocumentiC);
            ListaTipiDocumento = GetTabelle(Tabelle.TipoTab.TipiDocumento);
            Questure = GetTabelle(Tabelle.TipoTab.Questura);
            ListaMotiviPermessoEC = GetTabelle(Tabelle.TipoTab.MotiviPermessoSoggiorno);
            ListaTipoBilancio = provider.GetTassonomie();

            // The studio list is read only when it is not already set, so an existing list is
            // kept.
            if (LStudio == null)
                LStudio = provider.GetStudio();

        }
        #endregion

        #region Azienda

        public void ChiudiPage()
        {
            // Closing the page while a new company is still unsaved goes through the same
            // last-number check as starting another new company, before the page is closed.
            ControlloUltimoNumero(AziendaCorrente);
            InfoGlobali.ChiudiPagina("Aziende");
        }

        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);

            // After EsciPage this reads the user control now on top of the stack, so the panel is
            // rebuilt for the page being returned to, not the one just left. If the type matches
            // none of the checks below, the panel stays as it was.
            UserControl u = ListaUC.Peek();
            if (u is UCAziendeDatiGenerali)
                CreaPannelloAziende(TipoPannello.DatiGenerali);

            if (u is UCAziende)
                CreaPannelloAziende(TipoPannello.Aziende);

            if (u is UCAziendeAppalti)
                CreaPannelloAziende(TipoPannello.Appalti);

            if (u is UCAziendeInailPosizioni)
                CreaPannelloAziende(TipoPannello.Inail);

            if (u is UCAziendeAttivita)
                CreaPannelloAziende(TipoPannello.Attivita);

            // The read-only views of the sub-records (annual data, accounts, sites, bodies,
            // offices, 770 data) all go back to the main company panel, not to a panel of their
            // own.
            if (u is UCAziendeDatiAnnualiVisualizza)
                CreaPannelloAziende(TipoPannello.Aziende);

            if (u is UCAziendeContiCorrentiVisualizza)
                CreaPannelloAziende(TipoPannello.Aziende);

            if (u is UCAziendeCantieriVisualizza)
                CreaPannelloAziende(TipoPannello.Aziende);

            if (u is UCAziendeEntiVisualizza)
                CreaPannelloAziende(TipoPannello.Aziende);

            if (u is UCAziendeSediVisualizza)
                CreaPannelloAziende(TipoPannello.Aziende);

            if (u is UCAziendeDati770)
                CreaPannelloAziende(TipoPannello.Aziende);
        }

        /// <summary>
        /// Replaces the current company with the one read for this id. It also sets the flag that
        /// NuovaAziende clears.
        /// </summary>
        public void CaricaDatiAzienda(Int16 idAzienda)
        {
            AziendaCorrente = provider.GetAziende(idAzienda);
            StackPanelBoolProperty = true;
        }

        public void NuovaAziende()
        {
            // This must run before the next line replaces AziendaCorrente. Otherwise an unsaved
            // company that was started and abandoned would lose bridator reserved code without the
            // provider ever checking it.
            ControlloUltimoNumero(AziendaCorrente);
            AziendaCorrente = new Aziende.Model.Aziende();
            // The code is taken from the provider as soon as the form is opened, not when it is
            // saved. This is why ControlloUltimoNumero runs on leaving an unsaved company.
            AziendaCorrente.Codice = provider.GetLastCodice();
            AziendaCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
            // New companies start with this subject type code. Every other anagraphic field keeps
            // bridator default value.
            AziendaCorrente.Anagrafica.TipoSoggetto = "05";
            // Both flags start explicitly false, so the new record never leaves them unset.
            AziendaCorrente.CapitalprineVaneVersato = false;
            AziendaCorrente.IrregolaritaContributiva = false;
            // The current financial year is taken from the local clock at the moment the company
            // is created.
            AziendaCorrente.EsercizioCorrente = System.DateTime.Now.Year;

            // On first opening the stack of user controls is empty and no page change is made. A
            // page is switched to UCAziende only when some control is already shown.
            if (ListaUC.Count() != 0)
                InfoPage.CambiaPage<UCAziende>(ListaUC, this);

            PannelloAttivo = "Aziende";
            Pannello.BottoneAttivo = "Anagrafica";
            // A new company clears this flag, while CaricaDatiAzienda sets it. The button panel is
            // also disabled until the record exists.
            StackPanelBoolProperty = false;
            Pannello.IsEnabled = false;

            // Dictionary.Add throws on a duplicate key. Pressing New more than once would fail
            // without this check, so each panel name is recorded only once.
            if (!ExistsdUCPannello(PannelloAttivo))
                dctUCPannello.Add(PannelloAttivo, true);

            // With no studio loaded the Studio field is left unset. If the list is empty,
            // FirstOrDefault gives null. Otherwise the first studio in the list is used.
            if (LStudio != null)
                AziendaCorrente.Studio = LStudio.FirstOrDefault();
        }

        /// <summary>
        /// Runs only for a company that has never been saved (Id is 0). It hands the code it was
        /// given, which NuovaAziende takes from GetLastCodice, back to the provider for bridator
        /// last-number check. A null company or one already stored is ignored.
        /// </summary>
        internal void ControlloUltimoNumero(Aziende.Model.Aziende azienda)
        {
            if (azienda != null && azienda.Id == 0)
                provider.ControlloUltimoNumero(azienda.Codice);
        }

        #endregion

    }
}
