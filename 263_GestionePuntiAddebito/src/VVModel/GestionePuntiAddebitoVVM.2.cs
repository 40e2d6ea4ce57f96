/*
 * Sets up the point-of-sale view model for restaurant billing points and saves the table layout.
 * The constructor loads structures, rooms, general data, services, menus, billing points and
 * printer roles through the provider, stopping at the first failed check with a message and
 * Chiudi. It then picks the current room, merges menu items into the department service list and
 * binds every command to its handler. Once running, a 30-second DispatcherTimer reloads the room's
 * billing points and runs a module-gated booking check. SalvaLayout writes the positions of the
 * table buttons on the layout control to an XML file.
 */
using Controlli.Command;
using GestioneAnagrafica.Model;
using GestioneAnagrafica;
using GestionePuntiAddebito.DataAccess;
using GestionePuntiAddebito.Model;
using GestionePuntiAddebito.RegistratoreCassa;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using LibreriaStampe;
using LibreriaStampe.StampeModel;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing.Printing;
using System.Linq;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using System.Xml;
using static Libreria.FunzioniNumeriche;
using static Libreria.FunzioniStringhe;

namespace GestionePuntiAddebito.VVModel
{
    public partial class GestionePuntiAddebitoVVM : ZENRELORModel
    {
        /// <summary>
        /// Assigned once in the constructor; every load in this part of the class goes through it.
        /// </summary>
        private GestionePuntiAddebitoProvider provider;

        /// <summary>
        /// The top of this stack is the view currently shown; SalvaLayout works only when the top
        /// is the table-layout control. It is not assigned in this part of the class.
        /// </summary>
        public Stack<UserControl> ListaUC;

        public Visibility VisibilityRegistratoreCassa { get; set; }
        public ObservableCollection<Risorse> ListaRisorse { get; set; }
        public ObservableCollection<Strutturericettive> ListaStruttureRicettive { get; set; }
        public ObservableCollection<Puntiaddebito> ListaPuntiAddebito { get; set; }
        public ObservableCollection<ServiziReparti> ListaServizi { get; set; }
        public ObservableCollection<ServiziReparti> ListaServiziReparti { get; set; }
        public ObservableCollection<Menu> ListaMenu { get; set; }
        public ParametriGestione ParametriGestioneCorrente { get; set; }
        /// <summary>
        /// Set from the current room's IdReparto at construction and not updated in this part of
        /// the class.
        /// </summary>
        public int RisorsaRepartoCorrente { get; set; }
        public ObservableCollection<StampantiRuoli> ListaStampantiRuoli { get; set; }
        public ObservableCollection<EntitaAddebito> ListaEntitaAddebito { get; set; }
        public ObservableCollection<Tabelle> ListaTipiDocumenti { get; set; }
        public ObservableCollection<Anagrafica> ListaIntestatari { get; set; }
        /// <summary>
        /// Null after ChiudiTimer; refreshtimer_Tick checks for that before doing any work.
        /// </summary>
        public DispatcherTimer RefreshTimer { get; set; }
        public ObservableCollection<string> ListaStampantiInstallate { get; set; }

        /// <summary>
        /// Validation order matters: each check that fails calls Chiudi and returns, so commands,
        /// printer list, visibility and timer are set only when all checks pass.
        /// </summary>
        public GestionePuntiAddebitoVVM(GestionePuntiAddebitoProvider provider)
        {
            this.provider = provider;

            // carica strutture ricettive
            ListaStruttureRicettive = this.provider.CaricaStruttureRicettive();
            // No structures closes the view without a message, unlike the other checks.
            if (ListaStruttureRicettive.Count() == 0) { Chiudi(); return; }

            // carica risorse
            ListaRisorse = this.provider.CaricaRisorse();
            // At least one room is required; this also keeps RisorsaCorrente from being null
            // further down, since FirstOrDefault on a non-empty list always returns an item.
            if (ListaRisorse.Count() == 0) { MessageBox.Show("Attenzione bisogna impostare almeno una sala.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK); Chiudi(); return; }

            // definisci variabili
            ParametriGestioneCorrente = new ParametriGestione();

            // carica dati generali
            PrendiDatiGenerali();
            // PrendiDatiGenerali must run first, because it guarantees DGRistoCorrente is never
            // null here.
            if (IsNullOrZero(ParametriGestioneCorrente.DGRistoCorrente.IdPrenotazioniComponente)) { MessageBox.Show("Attenzione bisogna inserire un'entità di addebito generica in Dati Generali.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK); Chiudi(); return; }
            // A single room with a cover amount is enough to require the cover billing code; this
            // whole loop ends before the service-charge loop starts, so only the cover message is
            // shown when both codes are missing.
            foreach (var item in ListaRisorse)
            {
                if (!IsNullOrZero(item.ImportoCoperto) && IsNullOrZero(ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoCoperto))
                {
                    MessageBox.Show("Attenzione manca il codice di addebito del coperto in Dati Generali.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK); Chiudi(); return;
                }
            }
            // Same rule for the service percentage: any room with a value requires the service
            // billing code.
            foreach (var item in ListaRisorse)
            {
                if (!IsNullOrZero(item.PercentualeServizio) && IsNullOrZero(ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoServizio))
                {
                    MessageBox.Show("Attenzione manca il codice di addebito del servizio in Dati Generali.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK); Chiudi(); return;
                }
            }


            // data lavoro
            ParametriGestioneCorrente.DataLavoro = this.provider.CaricaDataLavoro();

            // seleziona risorsa corrente e struttura, settaggio parametri correnti
            ParametriGestioneCorrente.RisorsaCorrente = ListaRisorse.FirstOrDefault(x => x.swPredefinito == true);
            // If no room is flagged as default, the first loaded room is used.
            if (ParametriGestioneCorrente.RisorsaCorrente == null) ParametriGestioneCorrente.RisorsaCorrente = ListaRisorse.FirstOrDefault();
            // Stays null when no loaded structure has the room's IdStrutturaRicettiva.
            ParametriGestioneCorrente.StrutturaRicettivaCorrente = ListaStruttureRicettive.FirstOrDefault(z => z.Id == ParametriGestioneCorrente.RisorsaCorrente.IdStrutturaRicettiva);
            // The current room must have an IdReparto; reading Value on an empty nullable throws
            // InvalidOperationException.
            RisorsaRepartoCorrente = ParametriGestioneCorrente.RisorsaCorrente.IdReparto.Value;

            // carica componenti addebito
            ListaEntitaAddebito = this.provider.CaricaEntitaAddebito(ParametriGestioneCorrente);

            // carica servizi
            ListaServizi = this.provider.CaricaServizi(ParametriGestioneCorrente.DataLavoro);
            // controlla se ci sono servizi di coperto e servizio
            foreach (var item in ListaRisorse)
            {
                // The codes set in general data must also exist among the services valid on the
                // working date, but only for rooms that actually charge a cover or service
                // percentage.
                if (!IsNullOrZero(ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoCoperto) && !IsNullOrZero(item.ImportoCoperto))
                {
                    // controllo se il servizio del coperto risulta fra i servizi caricati
                    if (ListaServizi.FirstOrDefault(z => z.IdServizio == ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoCoperto) == null)
                    {
                        MessageBox.Show("Attenzione manca il codice di addebito del coperto. Presente in Dati Generali e assente nei servizi.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK); Chiudi(); return;
                    }
                }
                if (!IsNullOrZero(ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoServizio) && !IsNullOrZero(item.PercentualeServizio))
                {
                    // controllo se il servizio del servizio risulta fra i servizi caricati
                    if (ListaServizi.FirstOrDefault(z => z.IdServizio == ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoServizio) == null)
                    {
                        MessageBox.Show("Attenzione manca il codice di addebito del servizio. Presente in Dati Generali e assente nei servizi.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK); Chiudi(); return;
                    }
                }
            }

            // carica servizi reparto iva
            ListaServiziReparti = this.provider.CaricaServiziReparti(ParametriGestioneCorrente.DataLavoro);
            // carica menu
            ListaMenu = this.provider.CaricaMenu(ParametriGestioneCorrente.DataLavoro);
            // polish servizi reparto iva, cerco i servizi del menu che non risultano nella lista dei servizi reparto iva
            // se non li trova li aggiungo alla lista spuntando esclusione gruppo merceologico cosi da non intaccare l'analisi dei consumi e escludendoli dalle sale
            foreach (Menu menuitem in ListaMenu)
            {
                // Each menu's detail rows are compared against the department services loaded for
                // the working date.
                foreach (ServiziReparti recorddettaglio in menuitem.MenuDettaglio)
                {
                    ServiziReparti recordsr = ListaServiziReparti.FirstOrDefault(z => z.IdServizio == recorddettaglio.IdServizio);
                    // Matching is by IdServizio only. A service already present is left as it is,
                    // and the first menu that adds a missing one sets bridator flag.
                    if (recordsr == null)
                    {
                        // The flag is set on the menu detail object itself, and that same object
                        // is added to the list, so the menu's row and the list entry are one
                        // instance.
                        recorddettaglio.swEscludiGruppoMerceologico = true;
                        ListaServiziReparti.Add(recorddettaglio);
                    }
                }
            }

            // carica punti addebito
            ListaPuntiAddebito = this.provider.CaricaPuntiAddebito(ParametriGestioneCorrente.DataLavoro);

            // carica stampanti ruoli
            ListaStampantiRuoli = this.provider.CaricaStampantiRuoli();


            // inizializzazione comandi

            // generali
            EsciCommand = new DelegateCommand(o => Esci(1), o => { return true; });
            ChiudiCommand = new DelegateCommand(o => Chiudi(), o => { return true; });
            SalvaLayoutCommand = new DelegateCommand(o => SalvaLayout(), o => { return true; });
            SelezionaOspiteCameraCommand = new DelegateCommand(o => SelezionaOspiteCamera(), o => { return true; });
            CaricaServiziRepartoCommand = new DelegateCommand(o => CaricaServiziReparto(), o => { return true; });
            CaricaServizioCommand = new DelegateCommand(o => CaricaServizio(), o => { return true; });
            ServizioTrovaCommand = new DelegateCommand(o => ServizioTrova(), o => { return true; });
            // Commands whose second lambda calls a Can method are enabled only while that method
            // returns true; the others are always enabled.
            StampaOrdinatoCommand = new DelegateCommand(o => StampaOrdinato(), o => { return CanStampaOrdinato(); });
            LotteriaScontriniCommand = new DelegateCommand(o => LotteriaScontrini(), o => { return true; });
            SelezionaCartaCommand = new DelegateCommand(o => SelezioneCarta(), o => { return true; });
            // CommandConParametri passes the command parameter cast to string, so the bound
            // parameter must be a string or null.
            RegistratoreCassaCommand = new CommandConParametri(p => RegistratoreCassa((string)p), o => { return true; });
            RegistratoreCassaTipoIncassoCommand = new DelegateCommand(o => RegistratoreCassaTipoIncasso(), o => { return true; });
            RegistratoreCassaApriCommand = new DelegateCommand(o => RegistratoreCassaApri(), o => { return true; });
            CoverManagerCommand = new DelegateCommand(o => CoverManager(), o => { return CanCoverManager(); });
            ParcheggioCommand = new DelegateCommand(o => Parcheggio(), o => { return CanParcheggio(); });
            CaricaOrdinatoDettaglioCommand = new DelegateCommand(o => CaricaOrdinatoDettaglio(), o => { return true; });
            RisorseCommand = new DelegateCommand(o => Risorse(), o => { return true; });
            RisorseSpostaCommand = new DelegateCommand(o => RisorseSposta(), o => { return true; });
            // Fixed list of three document types, each a code with its description, for choosing
            // the bill type.
            ListaTipiDocumenti = new ObservableCollection<Tabelle>();
            ListaTipiDocumenti.Add(new Tabelle { Codice = "RF", Descrizione = "RICEVUTA FISCALE" });
            ListaTipiDocumenti.Add(new Tabelle { Codice = "FT", Descrizione = "FATTURA" });
            ListaTipiDocumenti.Add(new Tabelle { Codice = "SF", Descrizione = "SEGUE FATTURA" });
            SelezionaRaggruppamentoCommand = new DelegateCommand(o => CaricaGestionePuntiAddebitoRaggruppamento(), o => { return true; });

            // tavoli
            TavoliSceltaCommand = new CommandConParametri(p => TavoliScelta((string)p), o => { return true; });
            // The handler is started from a synchronous lambda, so the command returns without
            // waiting for it to finish.
            TavoliSceltaConfermaCommand = new DelegateCommand(o => TavoliSceltaConfermaAsync(), o => { return CanTavoliSceltaConferma(); });

            TavoliOrdinazioneSeparaCommand = new DelegateCommand(o => TavoliOrdinazioneSepara(), o => { return CanTavoliOrdinazioneSepara(); });
            TavoliOrdinazioneRiepilogoComandeCommand = new DelegateCommand(o => TavoliOrdinazioneRiepilogoComande(), o => { return CanTavoliOrdinazioneRiepilogoComande(); });
            TavoliOrdinazioneEmissioneContoCommand = new DelegateCommand(o => TavoliOrdinazioneEmissioneConto(), o => { return CanTavoliOrdinazioneEmissioneConto(); });
            TavoliOrdinazioneCancellaCommand = new DelegateCommand(o => TavoliOrdinazioneCancella(), o => { return CanTavoliOrdinazioneCancella(); });
            // These two generic commands take an int parameter and have no can-execute rule.
            TavoliOrdinazioneModificaCommand = new DelegateCommand<int>(delegate (int comanda) { TavoliOrdinazioneModifica(comanda); });
            TavoliOrdinazioneSegueCommand = new DelegateCommand<int>(delegate (int Id) { TavoliOrdinazioneSegue(Id); });
            TavoliOrdinazioneNoteCommand = new DelegateCommand(o => TavoliOrdinazioneNote(), o => { return CanTavoliOrdinazioneNote(); });

            TavoliCameriereCommand = new DelegateCommand(o => TavoliCamerieri(), o => { return CanTavoliCamerieri(); });
            TavoliCameriereCancellaCommand = new DelegateCommand(o => TavoliCamerieriCancella(), o => { return true; });

            TavoliContoOpenTipoDocumentoCommand = new DelegateCommand(o => TavoliContoOpenTipoDocumento(), o => { return true; });
            TavoliContoTipoDocumentoCommand = new DelegateCommand(o => TavoliContoTipoDocumento(), o => { return true; });
            TavoliContoIntestatarioCommand = new DelegateCommand(o => TavoliContoIntestatario(), o => { return true; });
            TavoliContoIntestatarioAggiungiCommand = new DelegateCommand(o => TavoliContoIntestatarioAggiungi(), o => { return CanTavoliContoIntestatarioAggiungi(); });
            TavoliContoIntestatarioTrovaCommand = new DelegateCommand(o => TavoliContoIntestatarioTrova(), o => { return CanTavoliContoIntestatarioTrova(); });
            TavoliContoIntestatarioSelezionaCommand = new DelegateCommand(o => TavoliContoIntestatarioSeleziona(), o => { return true; });
            TavoliContoIntestatarioComuneTrovaCommand = new DelegateCommand(o => TavoliContoIntestatarioComuneTrova(), o => { return CanTavoliContoIntestatarioComuneTrova(); });
            TavoliContoIntestatarioComuneSelezionaCommand = new DelegateCommand(o => TavoliContoIntestatarioComuneSeleziona(), o => { return true; });
            TavoliContoSospesoCommand = new DelegateCommand(o => TavoliContoSospeso(), o => { return true; });
            TavoliContoSospesoAggiungiCommand = new DelegateCommand(o => TavoliContoSospesoAggiungi(), o => { return CanTavoliContoSospesoAggiungi(); });
            TavoliContoSospesoTrovaCommand = new DelegateCommand(o => TavoliContoSospesoTrova(), o => { return CanTavoliContoSospesoTrova(); });
            TavoliContoSospesoSelezionaCommand = new DelegateCommand(o => TavoliContoSospesoSeleziona(), o => { return true; });
            TavoliContoStampaCommand = new CommandConParametri(p => TavoliContoStampa((string)p), o => { return true; });
            TavoliContoTipiIncassoCommand = new DelegateCommand(o => TavoliContoTipiIncasso(), o => { return true; });
            TavoliContoNoteCommand = new DelegateCommand(o => TavoliContoNote(), o => { return true; });
            TavoliContoTipiIncassoConfermaCommand = new DelegateCommand(o => TavoliContoTipiIncassoConferma(), o => { return CanTavoliContoTipiIncassoConferma(); });
            TavoliContoTipiIncassoEsciCommand = new DelegateCommand(o => TavoliContoTipiIncassoEsci(), o => { return true; });
            TavoliContoOpenSospesiTipoClienteHotelCommand = new DelegateCommand(o => TavoliContoOpenSospesiTipoClienteHotel(), o => { return true; });
            TavoliContoSospesiTipoClienteHotelCommand = new DelegateCommand(o => TavoliContoSospesiTipoClienteHotel(), o => { return true; });
            TavoliCanaleCancellaCommand = new DelegateCommand(o => TavoliCanaleCancella(), o => { return true; });

            ControllaCanaleCommand = new DelegateCommand(o => ControllaCanale(), o => { return CanControllaCanale(); });

            CaricaNoteCommand = new DelegateCommand(o => CaricaNote(), o => { return true; });

            CaricaOrdinatoNotaSelezionatoCommand = new DelegateCommand(o => CaricaOrdinatoNotaSelezionato(), o => { return true; });

            TavoliDividiContoContoCommand = new DelegateCommand(o => TavoliDividiContoConto(), o => { return CanTavoliDividiContoConto(); });
            // The split-bill charge and save commands share CanTavoliDividiContoConto with the
            // split command, so all three are enabled together.
            TavoliDividiContoAddebitoCommand = new DelegateCommand(o => TavoliDividiContoAddebito(), o => { return CanTavoliDividiContoConto(); });
            TavoliDividiContoSalvaCommand = new DelegateCommand(o => TavoliDividiContoSalva(), o => { return CanTavoliDividiContoConto(); });
            TavoliDividiContoUnisciCommand = new DelegateCommand(o => TavoliDividiContoUnisci(), o => { return CanTavoliDividiContoUnisci(); });
            TavoliDividiContoScaricoCommand = new DelegateCommand(o => TavoliDividiContoScarico(), o => { return true; });
            TavoliDividiContoPariCommand = new DelegateCommand(o => TavoliDividiContoPari(), o => { return true; });
            TavoliDividiContoPariDividiCommand = new DelegateCommand(o => TavoliDividiContoPariDividi(), o => { return true; });
            TavoliDividiContoPariConfermaCommand = new DelegateCommand(o => TavoliDividiContoPariConferma(), o => { return true; });

            ListaStampantiInstallate = new ObservableCollection<string>();
            // Copies the names of the printers installed on this machine, in the order
            // PrinterSettings returns them.
            for (int i = 0; i < PrinterSettings.InstalledPrinters.Count; i++)
                ListaStampantiInstallate.Add(PrinterSettings.InstalledPrinters[i]);

            // Holders are loaded, with an empty Anagrafica as the filter, only for this licence
            // value; otherwise ListaIntestatari stays null.
            if (InfoGlobali.LicenzaUso == "965") ListaIntestatari = provider.CaricaListaAnagrafica(new Anagrafica());

            // imposta visibilita registratore di cassa
            ImpostaVisibilitaRegistratoreCassa();

            // Runs after DataLavoro is set, because the licence check is made against the working
            // date.
            ControlloAttivazioneHotel();

            // avvio timer
            ImpostaTimer();

        }

        #region Private

        /// <summary>
        /// Fills the general restaurant data, using an empty dgristo when none is stored so later
        /// checks can read its fields.
        /// </summary>
        private void PrendiDatiGenerali()
        {
            ParametriGestioneCorrente.DGRistoCorrente = LibreriaHotelProvider.GetDGRisto();
            if (ParametriGestioneCorrente.DGRistoCorrente == null) ParametriGestioneCorrente.DGRistoCorrente = new dgristo();
            // When IsNullOrZero holds for ContoNumeroRighe, the bill is given 27 rows.
            if (IsNullOrZero(ParametriGestioneCorrente.DGRistoCorrente.ContoNumeroRighe)) ParametriGestioneCorrente.DGRistoCorrente.ContoNumeroRighe = 27;
        }

        private void ControlloAttivazioneHotel()
        {
            // Shuts the application down only when neither the hotel module nor the restaurant
            // module is active on the working date; one active module is enough to continue.
            if (Varie.controlloattivazionemodulo((int)Moduli.Hotel, ParametriGestioneCorrente.DataLavoro) == false && Varie.controlloattivazionemodulo((int)Moduli.Ristorante, ParametriGestioneCorrente.DataLavoro) == false)
            {
                System.Windows.MessageBox.Show("LICENZA SCADUTA CONTATTARE L'AMMINISTRAZIONE.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                Application.Current.Shutdown();
            }
        }

        private void ImpostaVisibilitaRegistratoreCassa()
        {
            VisibilityRegistratoreCassa = Visibility.Hidden;
            // Compared with true, so a false or empty flag leaves the cash register hidden; the
            // value comes from the room chosen at construction.
            if (ParametriGestioneCorrente.RisorsaCorrente.swIncassoDiretto == true) VisibilityRegistratoreCassa = Visibility.Visible;
        }

        #endregion


        #region Timer

        /// <summary>
        /// Each call builds a new timer; the handler is attached to that new instance, and the tick
        /// is every 30 seconds.
        /// </summary>
        public void ImpostaTimer()
        {
            //Imposta il timer di refresh della maschera
            RefreshTimer = new DispatcherTimer();
            RefreshTimer.Interval = new TimeSpan(0, 0, 30);
            RefreshTimer.Tick += new EventHandler(refreshtimer_Tick);
            // Stop followed by Start leaves the timer running with a full 30-second wait before
            // the first tick.
            RefreshTimer.Stop();
            RefreshTimer.Start();
        }

        public void ChiudiTimer()
        {
            if (RefreshTimer != null)
            {
                // The timer is disabled before the reference is dropped, so it stops raising
                // ticks; a tick already queued is turned away by the null check in the handler.
                RefreshTimer.IsEnabled = false;
                RefreshTimer = null;
            }
        }

        /// <summary>
        /// Each tick reloads the billing points of the room; the booking check runs only while that
        /// module is active on the working date.
        /// </summary>
        private void refreshtimer_Tick(object sender, EventArgs e)
        {
            if (RefreshTimer == null) return;
            // carica punti addebito sala
            CaricaPuntiAddebitoSala();
            // cerca se ci sono prenotazione cover manager allo scoccare del timer
            if (Varie.controlloattivazionemodulo((int)Moduli.CoverManager, ParametriGestioneCorrente.DataLavoro) == true) CoverManagerVerificaPrenotazioniSedute();
        }

        #endregion


        #region Layout

        /// <summary>
        /// Writes one empty element per child of the drag canvas, named after the button's trimmed
        /// content, with Top, Left, Width and Height as attributes; positions are measured from the
        /// layout control's origin by TranslatePoint.
        /// </summary>
        private void SalvaLayout()
        {
            // Peek throws InvalidOperationException on an empty stack, so a view must already be
            // on ListaUC.
            if (!(ListaUC.Peek() is UCGestionePuntiAddebitoOrganizzaTavoli)) return;
            UCGestionePuntiAddebitoOrganizzaTavoli UC = (UCGestionePuntiAddebitoOrganizzaTavoli)ListaUC.Peek();
            string xml = "<?xml version='1.0' encoding='utf-8'?>";
            // The root element is opened only when the first child is found, so an empty canvas
            // writes no file.
            bool layoutmessoapost = false;
            foreach (var ogg in UC.dragCanvasCorpo.Children)
            {
                if (layoutmessoapost == false)
                {
                    layoutmessoapost = true;
                    xml = xml + "<Layout>";
                }
                // Every child of the canvas must be a Controlli.Button; any other element makes
                // this cast throw InvalidCastException.
                Controlli.Button buttontavolo = (Controlli.Button)ogg;
                // The button content becomes the element name, so it must be a valid XML name once
                // trimmed, or LoadXml throws XmlException; for example, a button "T1" at Left 40,
                // Top 100, sized 80 by 60 gives <T1 Top='100' Left='40' Width='80' Height='60'/>.
                xml = xml + "<" + buttontavolo.Content.ToString().Trim();
                // Doubles are written with the current culture, so under an Italian culture a Top
                // of 12.5 is stored as '12,5'.
                xml = xml + " Top='" + buttontavolo.TranslatePoint(new Point(0, 0), UC).Y + "'";
                xml = xml + " Left='" + buttontavolo.TranslatePoint(new Point(0, 0), UC).X + "'";
                xml = xml + " Width='" + buttontavolo.ActualWidth + "'";
                xml = xml + " Height='" + buttontavolo.ActualHeight + "'";
                xml = xml + "/>";
            }
            if (layoutmessoapost == true)
            {
                xml = xml + "</Layout>";
                XmlDocument XD = new XmlDocument();
                // LoadXml parses the built string, so a malformed element fails here before
                // anything is saved.
                XD.LoadXml(xml);
                // The relative file name is resolved against the process's current directory, and
                // an existing file is overwritten.
                XD.Save("layouttavoli.xml");
            }
        }

        #endregion
    }
}
