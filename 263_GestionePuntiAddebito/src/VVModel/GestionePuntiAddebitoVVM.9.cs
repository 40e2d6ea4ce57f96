/*
 * Handles the actions on a restaurant table's menu and their confirmations. TavoliScelta turns the
 * chosen action name into ParametriGestioneCorrente.RistoranteTipoScelta, drops actions the
 * table's state or missing Id do not allow, and then opens a page or dialog, updates the table
 * through provider, prints, or deletes the table. TavoliSceltaConfermaAsync and TavoliCamerieri
 * save what those pages edited, and the Can methods decide when they may run. The confirm step
 * reads RistoranteTipoScelta, so it depends on TavoliScelta having set it first. State is shared
 * through ParametriGestioneCorrente, the provider and the list properties that the pages bind to.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Threading.Tasks;
using System.Windows.Data;
using System.Windows;
using Libreria;
using GestionePuntiAddebito.Model;
using Libreria.GestioneTabelle;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using GestionePuntiAddebito.Stampe;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using Controlli;
using LibreriaHotel;
using LibreriaWS;
using GestionePuntiAddebito.Proxy;


namespace GestionePuntiAddebito.VVModel
{
    public partial class GestionePuntiAddebitoVVM : ZENRELORModel
    {
        #region TAVOLI

        /// <summary>
        /// Returns 0 on every path, so the result carries no outcome and callers cannot tell a
        /// refused action from a completed one. The parameter must be the exact name of a
        /// TipoSceltaRistorante member, because Enum.Parse throws for any other text. The action is
        /// stored before any check, so an action that is refused still stays in
        /// RistoranteTipoScelta.
        /// </summary>
        private int TavoliScelta(string parameter)
        {
            ParametriGestioneCorrente.RistoranteTipoScelta = (TipoSceltaRistorante)Enum.Parse(typeof(TipoSceltaRistorante), parameter);
            // A table in state "R" has had bridator bill issued, so the choices listed below do nothing
            // for it; the ones left out, such as IncassaConto, NuovaOrdinazione, SpostaTavolo,
            // Canale, Cameriere and CambiaListino, still go on.
            if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Stato == "R")
                switch (ParametriGestioneCorrente.RistoranteTipoScelta)
                {
                    case TipoSceltaRistorante.Coperti:
                    case TipoSceltaRistorante.Camera:
                    case TipoSceltaRistorante.ModificaOrdinazioni:
                    case TipoSceltaRistorante.SituazioneTavolo:
                    case TipoSceltaRistorante.RiepilogoComande:
                    case TipoSceltaRistorante.DividiConto:
                    case TipoSceltaRistorante.Conto:
                    case TipoSceltaRistorante.Sconto:
                    case TipoSceltaRistorante.CancellaTavolo:
                    case TipoSceltaRistorante.Info:
                    case TipoSceltaRistorante.Messaggio:
                    case TipoSceltaRistorante.Segue:
                        return 0;
                }
            // These actions work on order lines already saved for the table. A table whose Id is
            // null or zero has never been saved, so they stop here. Coperti, SpostaTavolo, Canale
            // and the other unlisted actions still run on an unsaved table.
            switch (ParametriGestioneCorrente.RistoranteTipoScelta)
            {
                case TipoSceltaRistorante.ModificaOrdinazioni:
                case TipoSceltaRistorante.SituazioneTavolo:
                case TipoSceltaRistorante.RiepilogoComande:
                case TipoSceltaRistorante.DividiConto:
                case TipoSceltaRistorante.Conto:
                case TipoSceltaRistorante.IncassaConto:
                case TipoSceltaRistorante.CancellaTavolo:
                case TipoSceltaRistorante.Segue:
                    //CONTROLLA COMANDE ESISTENTI  
                    if (FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Id))
                       return 0;
                    break;                    
            }

            // Runs only for actions that passed both checks above.
            VerificaPersonalizzazioni();

            // The table's note is shown as a reminder, and only before the order summary or the
            // bill. An empty note shows nothing.
            if ((ParametriGestioneCorrente.RistoranteTipoScelta==TipoSceltaRistorante.RiepilogoComande) || 
                (ParametriGestioneCorrente.RistoranteTipoScelta==TipoSceltaRistorante.Conto))
              if (!string.IsNullOrEmpty(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Messaggio))
                MessageBox.Show(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

            switch (ParametriGestioneCorrente.RistoranteTipoScelta)
            {
                case TipoSceltaRistorante.Canale:
                    // The channel list is loaded on first use and kept for later calls. The waiter
                    // list at the Cameriere case works the same way.
                    if (ListaCanali == null)
                        ListaCanali = provider.CaricaCanali();

                    InfoPage.VediPage<UCGestionePuntiAddebitoTavoliCanale>(ListaUC, this);
                    break;
                case TipoSceltaRistorante.Info:
                    InfoPage.VediPage<UCGestionePuntiAddebitoTavoliInfo>(ListaUC, this);
                    break;
                case TipoSceltaRistorante.Messaggio:                    
                    // The input box starts from the current note, so confirming it unchanged saves
                    // the same text again.
                    InputBox box = new InputBox("Messaggio ", ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Messaggio,TipoTexbox.stringa, 100);

                    box.ShowDialog();
                    // Only an explicit false counts as cancel, so a null DialogResult also saves
                    // the note.
                    if (box.DialogResult != false)
                    {                        
                        ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Messaggio = box.Valore.ToString();
                        provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);
                    }
                    break;
                case TipoSceltaRistorante.Coperti:
                case TipoSceltaRistorante.Sconto:
                    InfoPage.VediPage<UCGestionePuntiAddebitoTavoliScelta>(ListaUC, this);
                    break;
                case TipoSceltaRistorante.SpostaTavolo:
                    // The move starts with the destination resource set to the current one.
                    // TavoliSceltaConfermaAsync looks up the destination table inside
                    // RisorsaSpostaCorrente.
                    ParametriGestioneCorrente.RisorsaSpostaCorrente = ParametriGestioneCorrente.RisorsaCorrente;

                    InfoPage.VediPage<UCGestionePuntiAddebitoTavoliSposta>(ListaUC, this);
                    break;
                case TipoSceltaRistorante.Camera:
                    wsceltacamera = new WSceltaCamera(this);
                    wsceltacamera.ShowDialog();                    
                    break;
                case TipoSceltaRistorante.Cameriere:
                    if (ListaCamerieri == null)
                        ListaCamerieri = provider.CaricaListaCamerieri();

                    InfoPage.VediPage<UCGestionePuntiAddebitoCamerieri>(ListaUC, this);
                    break;
                case TipoSceltaRistorante.CambiaListino:                    
                    int s = 0;

                    // The box starts at 0 and is replaced by the table's current price list when
                    // it has one.
                    InputBox box1 = new InputBox("Listino(da 1 a 3)", s, TipoTexbox.numero, 1);
                    if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Listino != null)
                        box1.Valore = (int) ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Listino;

                    box1.ShowDialog();
                    if (box1.DialogResult != false)
                    {
                        // Only 1, 2 or 3 is saved. For example, 2 updates the table, while 0 or 4
                        // is dropped with no message and the old price list stays.
                        short listino = Convert.ToSByte(box1.Valore);
                        if (listino >= 1 && listino <= 3)
                        {
                            ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Listino = listino;
                            provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);
                        }                        
                    }
                    break;
                case TipoSceltaRistorante.NuovaOrdinazione:
                    // Answering No leaves both the issued table and the current order list
                    // untouched.
                    if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Stato == "R")
                    {
                        if (MessageBox.Show("Il conto risulta già emesso." + Environment.NewLine + "Vuoi inserire una nuova ordinazione?", 
                                            InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                            break;
                                                                       
                         //APPLICO IL NUOVO ID                        
                         ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Id = 0;
                         // The Id goes back to 0 and Stato back to "A" before the update, so the
                         // "R" checks in this file no longer apply to the table.
                         ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Stato = "A";
                         provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);
                    }

                    // The current order and bridator list are cleared before the bar page opens, so a
                    // new order never starts with lines left from the previous one.
                    OrdinatoCorrente = null;
                    ListaOrdinato.Clear();
                    VediPageUCGestionePuntiAddebitoBar();
                    break;
                case TipoSceltaRistorante.ModificaOrdinazioni:
                    // Lines are sorted by Comanda and the view groups them by the same field, so
                    // each order slip shows as one block. The page opens only when at least one
                    // line exists; otherwise the action does nothing.
                    ListaComandeTutte = new ObservableCollection<Addebiti>(provider.CaricaComande(ParametriGestioneCorrente).OrderBy(z => z.Comanda));
                    ListaComandeTutteView = CollectionViewSource.GetDefaultView(ListaComandeTutte);
                    ListaComandeTutteView.GroupDescriptions.Add(new PropertyGroupDescription("Comanda"));

                    if (ListaComandeTutte.Count() > 0)
                        InfoPage.VediPage<UCGestionePuntiAddebitoTavoliOrdinazioniModifica>(ListaUC, this);

                    break;
                case TipoSceltaRistorante.Segue:

                    // Loads and groups the lines the same way as ModificaOrdinazioni, but opens
                    // the follow-on page instead.
                    ListaComandeTutte = new ObservableCollection<Addebiti>(provider.CaricaComande(ParametriGestioneCorrente).OrderBy(z => z.Comanda));
                    ListaComandeTutteView = CollectionViewSource.GetDefaultView(ListaComandeTutte);
                    ListaComandeTutteView.GroupDescriptions.Add(new PropertyGroupDescription("Comanda"));

                    if (ListaComandeTutte.Count() > 0)
                        InfoPage.VediPage<UCGestionePuntiAddebitoTavoliOrdinazioniSegue>(ListaUC, this);
                    break;
                case TipoSceltaRistorante.SituazioneTavolo:
                    // Sorted like the other loads, but no grouped view is built because the
                    // situation page uses only the total.
                    ListaComandeTutte = new ObservableCollection<Addebiti>(provider.CaricaComande(ParametriGestioneCorrente).OrderBy(z => z.Comanda));

                    if (ListaComandeTutte.Count() > 0)
                    {
                       // A new Cassa is created on each call, so the total never adds onto an
                       // earlier one.
                       ParametriGestioneCorrente.CassaCorrente = new Cassa();
                        ParametriGestioneCorrente.CassaCorrente.TotalePortate = 0;
                        // Lines flagged swEscludiProduzione are left out, and a null flag counts
                        // as not excluded.
                        foreach (var record in ListaComandeTutte.Where(z => !z.swEscludiProduzione.GetValueOrDefault()))
                        {
                            // Lines with a null or zero quantity or price add nothing. For
                            // example, 2 × 8.50 plus 1 × 3.00 gives TotalePortate 20.00.
                            if (!FunzioniNumeriche.IsNullOrZero(record.Quantita) & !FunzioniNumeriche.IsNullOrZero(record.Valore))
                                ParametriGestioneCorrente.CassaCorrente.TotalePortate = ParametriGestioneCorrente.CassaCorrente.TotalePortate + record.Quantita * record.Valore;
                            
                        }

                        InfoPage.VediPage<UCGestionePuntiAddebitoTavoliSituazione>(ListaUC, this);
                    }
                    break;
                case TipoSceltaRistorante.RiepilogoComande:
                    // ListaAddebitiEntitaAddebito is reset on every call, so charges from an
                    // earlier entity never reach this print.
                    ListaComandeTutte = provider.CaricaComande(ParametriGestioneCorrente);
                    ListaAddebitiEntitaAddebito = new ObservableCollection<Addebiti>();
                    if (ListaComandeTutte.Count() > 0)
                    {
                        // Entity charges are added only when an entity is selected and is not
                        // flagged swEscludiProduzione. Otherwise the print gets the empty list.
                        if ((ParametriGestioneCorrente.EntitaCorrente != null) && (!ParametriGestioneCorrente.EntitaCorrente.swEscludiProduzione.GetValueOrDefault()))
                            ListaAddebitiEntitaAddebito = provider.CaricaAddebiti(ParametriGestioneCorrente);

                        // Printing happens only when the table has order lines.
                        GestioneStampaAddebito(true);
                    }
                    break;
                case TipoSceltaRistorante.DividiConto:
                    // Both totals and the Cassa are reset so a new split never starts from the
                    // previous one.
                    ParametriGestioneCorrente.TotaleOrdinato =0;
                    ParametriGestioneCorrente.TotaleDividiConto = 0;
                    ParametriGestioneCorrente.CassaCorrente = new Cassa();

                    ListaDividiContoDettaglio = new ObservableCollection<Addebiti>();
                    ListaDividiContoTutto = provider.CaricaComandeDividiConto(ParametriGestioneCorrente);
                    // The cover charge becomes a line with only a quantity (the number of covers),
                    // so bridator amount depends on what Valore holds by default.
                    if (!FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti))
                        ListaDividiContoTutto.Add(new Addebiti() { DescrizioneServizio = "COPERTO", Quantita = (decimal)ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti.Value });

                    // TotaleOrdinato is the sum of quantity × price over every line, cover line
                    // included. For example, 3 × 5.00 plus 2 × 4.00 gives 23.00.
                    foreach (var record in ListaDividiContoTutto)
                        ParametriGestioneCorrente.TotaleOrdinato = ParametriGestioneCorrente.TotaleOrdinato +(record.Quantita * record.Valore);

                    InfoPage.VediPage<UCGestionePuntiAddebitoTavoliContoDividi>(ListaUC, this);
                    break;
                case TipoSceltaRistorante.Conto:
                    // The bill page is opened in edit mode with the confirm and collect buttons
                    // hidden.
                    ParametriGestioneCorrente.swModificaConto = true;
                    ParametriGestioneCorrente.swEsciConto = true;
                    ParametriGestioneCorrente.swContoConferma = Visibility.Hidden;
                    ParametriGestioneCorrente.swContoIncassa = Visibility.Hidden;
                    
                    Conto();
                    break;
                case TipoSceltaRistorante.IncassaConto:                    
                    // Payment can be taken only on a table whose bill was issued, in state "R".
                    // Any other state returns with nothing opened.
                    if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Stato != "R")
                        return 0;

                    // The bill opens read-only with the confirm button visible, in contrast to the
                    // Conto action.
                    ParametriGestioneCorrente.swModificaConto = false;
                    ParametriGestioneCorrente.swEsciConto = true;
                    ParametriGestioneCorrente.swContoConferma = Visibility.Visible;
                    ParametriGestioneCorrente.swContoIncassa = Visibility.Hidden;

                    Conto();
                    break;
                case TipoSceltaRistorante.CancellaTavolo:
                    // No is the default answer, and choosing it leaves the table as it is.
                    if (MessageBox.Show("Confermi la cancellazione del tavolo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                        break;

                    // Only a table that was saved is written to the operation log, with bridator code,
                    // the user who entered it and when.
                    if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Id != 0)
                    {
                       
                        // Builds text such as "Cancellazione tav.<code> inserito da <user> il
                        // <date>". The date uses DataRegistrazione.ToString(), so its format
                        // follows the current culture.
                        string azione = "Cancellazione tav." + ParametriGestioneCorrente.PuntoAddebitoCorrente.Codice;
                        azione = azione + " inserito da " + ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Utente;
                        azione = azione + " il " + ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.DataRegistrazione.ToString();

                        Varie.RegistraLogOperazione("gestionepuntiaddebito", azione);
                    }

                    // Lines are reloaded only to decide whether kitchen slips are needed. The
                    // table is deleted afterwards whether or not any slip is printed.
                    ListaComandeTutte = new ObservableCollection<Addebiti>(provider.CaricaComande(ParametriGestioneCorrente).OrderBy(z => z.Comanda));                    
                    if (ListaComandeTutte.Count() > 0)
                    {
                        if (MessageBox.Show("Su questo tavolo esistono delle comande." + Environment.NewLine + "Comunico la modifica ai reparti?", InfoGlobali.TitoloMessaggio,
                                          MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                        {
                            // Only printer roles of type "COMANDA" take part in the cancellation
                            // slips.
                            ObservableCollection<StampantiRuoli> ListaStampantiRuoliAgg = new ObservableCollection<StampantiRuoli>(ListaStampantiRuoli.Where(z => z.Tipo == "COMANDA"));
                           
                            // The department is set before any slip is prepared by
                            // PreparaRecordComandaRistorante.
                            ParametriGestioneCorrente.RepartoCorrente= new Tabelle();
                            ParametriGestioneCorrente.RepartoCorrente.Id = RisorsaRepartoCorrente;

                            Dictionary<string, ObservableCollection<ComandaRistorante>> DicStampanti = new Dictionary<string, ObservableCollection<ComandaRistorante>>();
                            foreach (var record in ListaComandeTutte)
                            {
                                var recordservizio = ListaServiziReparti.FirstOrDefault(z => z.IdServizio == record.IdServizi);
                                // A printer is chosen first by a role for the line's article, then
                                // by a role for its product group. A line that matches neither
                                // prints nowhere.
                                StampantiRuoli recordstampn = ListaStampantiRuoliAgg.FirstOrDefault(z => z.IdArticolo == recordservizio.Id);
                                if (recordstampn==null)
                                    recordstampn = ListaStampantiRuoliAgg.FirstOrDefault(z => z.IdGruppoMerceologico == recordservizio.IdGrupppoMerceologico);

                                if (recordstampn!=null)
                                {
                                   ObservableCollection<ComandaRistorante> record1 = new ObservableCollection<ComandaRistorante>();

                                    // Each order line builds bridator own slip. When a printer already
                                    // has one, only the detail lines of the new slip are appended
                                    // to the first slip already held, so each printer gets one
                                    // header and one print job.
                                    ComandaRistorante record2 = PreparaRecordComandaRistorante(recordstampn.NomeStampante);
                                    record2.Intestazione2 = "CANCELLAZIONE COMANDE ";                                    

                                    record1.Add(record2);

                                    if (!DicStampanti.ContainsKey(recordstampn.NomeStampante))   
                                        DicStampanti.Add(recordstampn.NomeStampante, record1);                                    
                                    else
                                    {
                                        // The entry is taken out and put back with the same list,
                                        // so the printer keeps its first slip with the new detail
                                        // lines added to it.
                                        ObservableCollection<ComandaRistorante> recordlocale = DicStampanti[recordstampn.NomeStampante];
                                        DicStampanti.Remove(recordstampn.NomeStampante);

                                        foreach (ComandaRistorante RecordAdd in record1)
                                        {                                                
                                            foreach (ComandaRistoranteDettaglio record4 in RecordAdd.ComandaRistoranteDettaglio)                                                                                                                    
                                                recordlocale.FirstOrDefault().ComandaRistoranteDettaglio.Add(record4);                                                                                            
                                        }

                                        DicStampanti.Add(recordstampn.NomeStampante, recordlocale);
                                    }                                    
                                }                                                                
                            }

                            //STAMPA VARI REPARTI
                            foreach (KeyValuePair<string, ObservableCollection<ComandaRistorante>> record in DicStampanti)
                            {                                
                                // Makes one print call per printer, with that printer's slips,
                                // through a method called by name.
                                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, record.Value, "Hotel.ComandaRistorante", "StampaDocumento");
                            }

                            // A role tied only to the table's resource, with no group or article,
                            // gets one more cancellation slip. It prints even if the same printer
                            // already received one above.
                            StampantiRuoli recordstamp = ListaStampantiRuoliAgg.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id &&
                                                                                               z.IdGruppoMerceologico == null && z.IdArticolo == null);
                            if (recordstamp!=null)
                            {                            
                                ObservableCollection<ComandaRistorante> record1 = new ObservableCollection<ComandaRistorante>();
                                ComandaRistorante record2 = PreparaRecordComandaRistorante(recordstamp.NomeStampante);
                                record2.Intestazione2 = "CANCELLAZIONE COMANDE ";

                                record1.Add(record2);

                                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, record1, "Hotel.ComandaRistorante", "StampaDocumento");
                            }
                        }
                    }
                    // Deletion comes after the log entry and the prints, and the page is then
                    // closed with Esci(1).
                    provider.CancellaGestionePuntiAddebito(ParametriGestioneCorrente);
                    Esci(1);

                    break;
            }
            return 0;
        }

        /// <summary>
        /// True when any one of the four fields is set, whatever action is active. For example,
        /// with Coperti already filled in, confirm is enabled during a Sconto action even if no
        /// discount was typed.
        /// </summary>
        private bool CanTavoliSceltaConferma()
        {
            return (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti != null ||
                    ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale != null ||
                    ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.SpostaTavolo != null ||
                    ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Info != null);
        }

        /// <summary>
        /// For a move, the destination is checked and the table is either merged into an open table
        /// there or reassigned to it. Every other path saves the table, recalculates for covers or
        /// discount, and closes.
        /// </summary>
        private async Task TavoliSceltaConfermaAsync()
        {
            if (ParametriGestioneCorrente.RistoranteTipoScelta == TipoSceltaRistorante.SpostaTavolo)
            {
                //VERIFICA TAVOLO SE VALIDO
                var recordpuntiaddebito = ListaPuntiAddebito.FirstOrDefault(z => z.IdRisorse == ParametriGestioneCorrente.RisorsaSpostaCorrente.Id &&
                                                                            z.Tipo == "T" && z.Codice == ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.SpostaTavolo.ToString());
                if (recordpuntiaddebito == null)
                {
                    MessageBox.Show("Attenzione tavolo inesistente.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }

                //ATTENZIONE SU QUESTO TAVOLO DI DESTINAZIONE ESISTONO DELLE COMANDE.
                var recordgpa = ListaGestionePuntiAddebito.FirstOrDefault(z => z.Stato == "A" && z.DataRegistrazione.Date == ParametriGestioneCorrente.DataLavoro &&
                                                                            z.IdPuntiAddebito == recordpuntiaddebito.Id);
                if (recordgpa != null)
                {
                    if (MessageBox.Show("Attenzione su questo tavolo esistono già delle comande." + Environment.NewLine + "Confermi il cambio?",
                                        InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                        return;

                    // On an occupied destination the current table goes to
                    // ModificaGestionePuntiAddebito with the destination's Id, and the page closes
                    // with Esci(2). This path skips the save below and the reservation update.
                    provider.ModificaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente, recordgpa.Id);
                    Esci(2);
                    return;
                }

                // A free destination just takes the new point Id, which the update below saves.
                ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPuntiAddebito = recordpuntiaddebito.Id;
            }
           
            // Saves the edited table for every action that reaches this point, moves included.
            provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);

            //APPLICO COPERT/SCONTI A TUTTI GLI ARTICOLI
            if ((ParametriGestioneCorrente.RistoranteTipoScelta == TipoSceltaRistorante.Sconto) || 
                (ParametriGestioneCorrente.RistoranteTipoScelta == TipoSceltaRistorante.Coperti))                
                CalcoloContoTavolo();

            if (ParametriGestioneCorrente.RistoranteTipoScelta == TipoSceltaRistorante.SpostaTavolo)
            {
                // The reservation service is told only when the module check passes for the work
                // date, the destination resource has an API key, and the table carries a
                // reservation id in IdMappatura.
                if (Varie.controlloattivazionemodulo(66, ParametriGestioneCorrente.DataLavoro) == true)
                {
                    if (!string.IsNullOrEmpty(ParametriGestioneCorrente.RisorsaSpostaCorrente.CoverManagerAPIKEY))
                    {
                       // Procedo con il cambio tavolo solo se il tavolo è prenotato
                       if (!string.IsNullOrEmpty(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdMappatura))
                       {
                            string url = "/api/reserv/update_table";

                            var tav = new LibreriaWS.Models.CoverManager.RequestUpdateTable();
                            tav.id_reserv = ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdMappatura;
                            // Sends the reservation id and the Codice of the table's new point.
                            // The response rt is not read, so the local move stands whatever the
                            // service answers.
                            tav.tables = ListaPuntiAddebito.FirstOrDefault(z => z.Id == ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPuntiAddebito).Codice;
                            var rt = await Sender<LibreriaWS.Models.CoverManager.Response>.PostAsync(tav, url, CoverManagerApiKey);
                        }
                        
                    }
                }
                
                // A move closes with Esci(2), while every other action closes with Esci(1).
                Esci(2);
            }
            else
                Esci(1);           
        }

        /// <summary>
        /// Saving is allowed only once a waiter has been chosen.
        /// </summary>
        private bool CanTavoliCamerieri()
        {
            return ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Cameriere != null;
        }

        private void TavoliCamerieri()
        {
            // Saves the chosen waiter on the table and closes with Esci(1).
            provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);
            Esci(1);
        }
        #endregion
    }
}
