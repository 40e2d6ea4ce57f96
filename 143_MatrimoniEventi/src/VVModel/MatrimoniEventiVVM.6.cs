/*
 * Part of the event management view model, covering saving and deleting an event, charges, menus,
 * and building and printing the event's bill. AggiornaEvento asks for confirmation and, for an
 * already stored event, zips an XML snapshot into a shared history folder before saving.
 * NuovoConto turns the event's charges and advances into a new Cassa, and subscribes
 * CassaCorrente_OnFatturaContoEvent so extra text rows can be added when that document raises its
 * event. AggiungiRigoDettaglio and ChiudiDocumento fill numbered print properties page by page
 * into ListaConti. EventoEsterno and ChiudiGestione share swrichiamoesterno, which decides whether
 * closing returns to the event list or closes the page.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.IO;
using System.Windows;

using System.Collections;
using System.Xml.Serialization;

using System.Windows.Controls;
using MatrimoniEventi.Model;
using MatrimoniEventi.DataAccess;
using MatrimoniEventi.Help;
using Libreria;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVModel;



namespace MatrimoniEventi.VVModel
{
   public partial class MatrimoniEventiVVM :ZENRELORModel
   {
      private bool CanNuovoAddebito()
      {
         return true;
      }
      /// <summary>
      /// Sets swAbilitaAddebiti and adds a new charge whose start date defaults to the event date.
      /// AddebitoCorrente stays the same object as the one in EventoCorrente.Addebiti, so later
      /// edits show in the list. The collection is created first when it is null.
      /// </summary>
      private void NuovoAddebito()
      {
         swAbilitaAddebiti = true;
         AddebitoCorrente = new Matrimoniaddebiti();
         if (EventoCorrente.Addebiti == null) EventoCorrente.Addebiti = new ObservableCollection<Matrimoniaddebiti>();
         AddebitoCorrente.DataInizio = EventoCorrente.DataEvento;
         EventoCorrente.Addebiti.Add(AddebitoCorrente);
      }

      /// <summary>
      /// Saving needs a loaded event and is refused while swConfronto is set.
      /// </summary>
      private bool CanAggiornaEvento()
      {
         return EventoCorrente != null && !swConfronto;
      }
      /// <summary>
      /// Deleting also needs a stored event: an Id of 0 means it has never been saved.
      /// </summary>
      private bool CanCancellaEvento()
      {
         return EventoCorrente != null && EventoCorrente.Id != 0 && !swConfronto;
      }


      /// <summary>
      /// With no ItemAttuale snapshot the event always counts as modified. Otherwise
      /// GestioneDB.ControlloModifica compares it with EventoCorrente. Answering No to the
      /// confirmation returns false before anything is written.
      /// </summary>
      public bool AggiornaEvento()
      {
         bool swmodificato =ItemAttuale==null? true: GestioneDB.ControlloModifica<MatrimoniEventi.Model.MatrimoniEventi, MatrimoniEventi.Model.MatrimoniEventi>(EventoCorrente, ItemAttuale);
         if (swmodificato)
         { var o = MessageBox.Show("Confermi le modifiche all'evento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            if (o == MessageBoxResult.No) return false;
         }
         var x = EventoCorrente.DataEvento;
         if (x==null)
         {
            MessageBox.Show("Inserire la data dell'evento");
            return false;
         }
         // History is written only for an event that is already stored and has changed. Before the
         // new snapshot is written, every file in the history folder whose path contains ".mev" is
         // deleted.
         if (EventoCorrente.Id != 0 && swmodificato)
         {  //aggiornamento storico
            StoricoMatrimoni st = new StoricoMatrimoni();
            st.DataModifica = DateTime.Now;
            st.Utente = InfoGlobali.CodiceUtente;
            st.IdEvento = EventoCorrente.Id;
            var idst = provider.AggiornaStorico(st);
            //aggiornamento precedente
            XmlSerializer s = new XmlSerializer(typeof(MatrimoniEventi.Model.MatrimoniEventi));
            string prefix = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Data\Storico\";
            if (!Directory.Exists(prefix))
               Directory.CreateDirectory(prefix);
            foreach (string path in Directory.GetFiles(prefix).Where(x => x.Contains(".mev")))
            {
               System.IO.FileInfo fi = new System.IO.FileInfo(path);
               fi.Delete();
            }
            // The snapshot file is padded to eleven digits and the zip to ten. For example, idst
            // 42 gives "00000000042.mev" and "0000000042.zip". After zipping, the .mev is deleted,
            // so only the zip stays in the folder.
            string prefixfile = idst.ToString("00000000000") + ".mev";
            Stream fs = new FileStream(prefix + prefixfile, FileMode.Create, FileAccess.Write);
            s.Serialize(fs, EventoCorrente);
            fs.Close();

            ArrayList mylist = new ArrayList();
            mylist.Add(prefix + prefixfile);
            Zip.ZipFiles(prefix,prefix + idst.ToString("0000000000") + ".zip", mylist);

            FileInfo fidel = new FileInfo(prefix +prefixfile);
            fidel.Delete();
         }
         // For licence "933" and event type "MA", provider.CreaPrenotazione runs before
         // provider.AggiornaEvento stores the event itself.
         if (InfoGlobali.LicenzaUso == "933" && EventoCorrente.TipoEvento == "MA")
         {  //aggiorniamo prenotazioni collegate
           provider.CreaPrenotazione(EventoCorrente);
         }
         return provider.AggiornaEvento(EventoCorrente);
      }
      /// <summary>
      /// After deleting, an event opened from outside closes its page. Otherwise ChiudiGestione
      /// reloads the list and returns to it.
      /// </summary>
      public void CancellaEvento()
      {
         MessageBoxResult r = MessageBox.Show("Confermi la cancellazione dell'evento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
         if (r == MessageBoxResult.Yes)
         {
            // The event is deleted before bridator linked booking is looked up; the lookup uses only
            // the Id still held in EventoCorrente.
            provider.CancellaEvento(EventoCorrente);

            if (InfoGlobali.LicenzaUso == "933" && EventoCorrente.TipoEvento == "MA")
            {  //cancelliamo prenotazioni collegate
               var idpren=provider.CheckPrenotazioneevento(EventoCorrente.Id);
               if (idpren!=null)
               {
                  r = MessageBox.Show("Confermi la cancellazione della prenotazione collegata?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                  if (r == MessageBoxResult.Yes)
                     provider.CancellaPrenotazione(idpren);
               }
            }



            if (!swrichiamoesterno)
               ChiudiGestione();
            else
               InfoGlobali.ChiudiPagina(nameof(MatrimoniEventi));
         }
      }
      /// <summary>
      /// Reloads Eventi using all the current filter fields. ChiudiGestione calls it so the list
      /// reflects saves and deletions.
      /// </summary>
      internal void FiltraEventi()
      {
         Eventi = provider.GetEventi(StrutturaFiltro, SalaFiltro, DallaData, AllaData, ReferenteFiltro, Stati, TipoEventoFiltro);
      }
      internal void ChiudiGestione()
      {
         // Unsubscribes the handler that EventoEsterno attaches, so the event being left no longer
         // calls back into this view model.
         EventoCorrente.OnCambioParametriAddebiti -= EventoCorrente_OnCambioParametriAddebiti;
         if (swrichiamoesterno)
            InfoGlobali.ChiudiPagina(nameof(MatrimoniEventi));
         else
         {
            FiltraEventi();
            InfoPage.CambiaPage<UCMatrimoniEventi>(ListaUC, this);
         }
      }

      /// <summary>
      /// Opens a single event by Id on behalf of another page. If the event is not found, the page
      /// is closed straight away.
      /// </summary>
      public void EventoEsterno(int id)
      {
         EventoCorrente = provider.GetEvento(id);
         if (EventoCorrente == null)
         {
            MessageBox.Show("Errore durante l'individuazione dell'evento");
            InfoGlobali.ChiudiPagina(nameof(MatrimoniEventi));
            return;
         }
         Sale = provider.GetSale(EventoCorrente.IdStruttura);
         EventoCorrente.OnCambioParametriAddebiti += EventoCorrente_OnCambioParametriAddebiti;
         CaricaServizi(EventoCorrente.IdSala);

         // The clone is the baseline that AggiornaEvento compares against to decide whether to ask
         // for confirmation and write history.
         ItemAttuale =EventoCorrente.Clone() as MatrimoniEventi.Model.MatrimoniEventi;
         // Makes ChiudiGestione and CancellaEvento close the page instead of returning to the
         // list.
         swrichiamoesterno = true;
         InfoPage.CambiaPage<UCMatrimoniEventiGestione>(ListaUC, this);
      }
    
      internal void SetImportoAcconto()
      {
         // No value is taken back from this call, so any result comes through the AccontoCorrente
         // and EventoCorrente objects it is given.
         provider.GetImportoAcconto(AccontoCorrente, EventoCorrente);
      }

      internal void CancellaMenuEvento(MenuEvento menuevento)
      {
         provider.CancellaMenu(menuevento);
         // Reloads the menu list from storage rather than removing the item locally.
         EventoCorrente.ListaMenuEvento =provider.GetMenuEvento(EventoCorrente.Id);
      }

      /// <summary>
      /// Needs MenuCorrente to be non-null. It is cleared after the link is stored, and the list is
      /// then reloaded.
      /// </summary>
      internal void AggiungAMenu()
      {
         MenuEvento me = new MenuEvento();
         me.IdEvento = EventoCorrente.Id;
         me.IdMenu = MenuCorrente.Id;
         provider.AggiornaMenuEvento(me);
         MenuCorrente =null;
         EventoCorrente.ListaMenuEvento =provider.GetMenuEvento(EventoCorrente.Id);
      }

      internal void ModificaConto(MatrimoniAcconti acconto)
      {
         // Looks up the Cassa using the advance's Id.
         CassaCorrente = provider.GetConto(acconto.Id);
         InfoPage.CambiaPage<UCMatrimoniConto>(ListaUC, this);
      }

      internal void NuovoConto()
      {
         // Every detail row built here gets a quantity of 1.
         var perpersona = 1;

         CassaCorrente = new Cassa();
         CassaCorrente.IdEvento = EventoCorrente.Id;
         CassaCorrente.IdAnagraficaIntestatario= EventoCorrente.IdCommittente1;
         CassaCorrente.IdAnagraficaReferente = EventoCorrente.IdCommittente2;
        CassaCorrente.NumeroCassa = 1;
         CassaCorrente.Sezionale = 1;
         cassacorrente.DataDocumento = DateTime.Now;
         cassacorrente.DataRegistrazione= DateTime.Now;

         CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
         CassaCorrente.ListaAcconti = new ObservableCollection<Cassaacconti>();

         // The page is switched before the rows are filled. The rows go into observable
         // collections, so they appear as they are added.
         InfoPage.CambiaPage<UCMatrimoniConto>(ListaUC, this);

         // This is a deferred query over the charges. Count, First and the foreach below each
         // re-run it against EventoCorrente.Addebiti.
         var listacodici = EventoCorrente.Addebiti.Select(x => x.CodiceIva).Distinct();


         //LICENZA COMUNE  
         var accorpaaddebiti = listacodici.Count() == 1;
         if (accorpaaddebiti)
         {
            // With a single VAT code, all charges are merged into one row. This happens when
            // DaSaldare has a value, or when it is null or zero and advances plus discount equal
            // the charges to two decimals. For example, charges 1000, discount 100 and advances
            // 900 give 1000 = 1000, so one row of 900 is added. If neither condition holds, no
            // detail row is added here.
            if (FunzioniNumeriche.IsNullOrZero(DaSaldare)
               ? FunzioniNumeriche.Arrotonda(TotaleAcconti.GetValueOrDefault() + EventoCorrente.Sconto.GetValueOrDefault(), 2) ==
                 FunzioniNumeriche.Arrotonda(TotaleAddebiti.GetValueOrDefault(), 2)
               : true)
            {  //metto tutti in una riga perchè gli addebiti e gli acconti si chiudono al netto sconto
              DettaglioCorrente = new Cassadettaglio();//da addebiti
               StringBuilder idoc = new StringBuilder(TipiEventi.FirstOrDefault(x => x.Codice == EventoCorrente.TipoEvento).Descrizione + " ");
               idoc.Append(" del " + EventoCorrente.DataEvento.ToString("dd/MM/yyyy"));
               DettaglioCorrente.Descrizione = idoc.ToString();
               DettaglioCorrente.Quantita = perpersona;
               DettaglioCorrente.IdReparto = provider.GetRepartoAddebito();
               DettaglioCorrente.IdServizi = DatiGeneraliHotel.IdAddebitoEvento;
               DettaglioCorrente.Valore = TotaleAddebiti - EventoCorrente.Sconto.GetValueOrDefault();
               DettaglioCorrente.CodiceIva = listacodici.First();
               DettaglioCorrente.ValoreUnitario = TotaleAddebiti - EventoCorrente.Sconto.GetValueOrDefault();
               CassaCorrente.ListaDettaglio.Add(DettaglioCorrente);
               CassaCorrente.TotaleDocumento = DaSaldare.GetValueOrDefault() + TotaleAcconti.GetValueOrDefault();
               CassaCorrente.TotaleComplessivo = DaSaldare.GetValueOrDefault() + TotaleAcconti.GetValueOrDefault();
            }
         }
         else
         {  //metto le righe separate per ogni codice iva 
           //dapprima aggiungo la riga degli addebiti

            foreach (string codiceiva in listacodici.OrderBy(x => x))
            {
              
               foreach (Matrimoniaddebiti madd in EventoCorrente.Addebiti.Where(x => x.CodiceIva == codiceiva))
               {
                  DettaglioCorrente = new Cassadettaglio();//da addebiti
                  DettaglioCorrente.CodiceIva = codiceiva;
                  // A row is added to ListaDettaglio only for the first charge of each code. For
                  // later charges with the same code, a new object is built but not added.
                  if (CassaCorrente.ListaDettaglio.FirstOrDefault(x => x.CodiceIva == codiceiva) == null)
                  {
                     // The code equal to provider.obvitix.CodiceIvaServiziAlberghieri gets the
                     // event-type description and IdAddebitoEvento. Other codes take the charge's
                     // own name and service.
                     if (codiceiva == provider.obvitix.CodiceIvaServiziAlberghieri)
                     {
                        StringBuilder idoc = new StringBuilder(TipiEventi.FirstOrDefault(x => x.Codice == EventoCorrente.TipoEvento).Descrizione + " ");
                        idoc.Append(" del " + EventoCorrente.DataEvento.ToString("dd/MM/yyyy"));
                        DettaglioCorrente.Descrizione = idoc.ToString();
                        DettaglioCorrente.IdServizi = DatiGeneraliHotel.IdAddebitoEvento;
                           CassaCorrente.ListaDettaglio.Add(DettaglioCorrente);
                     }
                     else
                     {
                        DettaglioCorrente.Descrizione = madd.Addebito;
                        DettaglioCorrente.IdServizi = madd.IdServizio;
                        CassaCorrente.ListaDettaglio.Add(DettaglioCorrente);
                     }
                  }
                  DettaglioCorrente.Quantita = perpersona;
                  DettaglioCorrente.Valore = FunzioniNumeriche.AggiungiValore(DettaglioCorrente.Valore, madd.Valore * madd.Quantita);
                  DettaglioCorrente.IdReparto = provider.GetRepartoAddebito();
                  DettaglioCorrente.ValoreUnitario = DettaglioCorrente.Valore;
                  CassaCorrente.TotaleDocumento = FunzioniNumeriche.AggiungiValore(CassaCorrente.TotaleDocumento, DettaglioCorrente.Valore);
                  CassaCorrente.TotaleComplessivo = FunzioniNumeriche.AggiungiValore(CassaCorrente.TotaleComplessivo, DettaglioCorrente.Valore);
               }
            }
         }

         // EventoCorrente.Acconti must not be null here. Ordinary advances lower TotaleDocumento
         // and raise Acconto. "CP" amounts only raise CaparraDeposito. "NC" amounts reverse an
         // advance. For example, total 1000 with an advance of 200 gives 800, and an NC of 50 then
         // gives 850 with Acconto 150.
         foreach (MatrimoniAcconti item in EventoCorrente.Acconti)
         {
            if (item.TipoDocumento != "CP" && item.TipoDocumento != "NC")
            {//in acconto in stile addebito
               CassaCorrente.Acconto = FunzioniNumeriche.AggiungiValore(CassaCorrente.Acconto, item.Importo);
               CassaCorrente.TotaleDocumento -= item.Importo;
            }
            else
            { if (item.TipoDocumento == "CP")
                  CassaCorrente.CaparraDeposito = FunzioniNumeriche.AggiungiValore(CassaCorrente.CaparraDeposito, item.Importo);
               else
               {   //NC
                  CassaCorrente.TotaleDocumento+= item.Importo;
                  CassaCorrente.Acconto= FunzioniNumeriche.SottraiValore(CassaCorrente.Acconto,item.Importo);
            }
         }
         }
         CassaCorrente.OnFatturaContoEvent += CassaCorrente_OnFatturaContoEvent;
      }

      /// <summary>
      /// Only acts for licence "658" and only when both Committente ids are set. It appends the
      /// second Committente's name and tax code as text-only rows under a fixed legal notice.
      /// </summary>
      private void CassaCorrente_OnFatturaContoEvent()
      {
         if (InfoGlobali.LicenzaUso == "658") //licenza agenzia
         {
            if (EventoCorrente.IdCommittente1 != null && EventoCorrente.IdCommittente2 != null)
            {  //inserisco riga testo con i dati del compagno
               Anagrafica ana = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(eventocorrente.IdCommittente2.Value);
               if (ana is not null)
               {
                  if (CassaCorrente.ListaDettaglio == null)
                     CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
                  StringBuilder testo = new StringBuilder("Fattura cointestata (Risoluzione numero 87/E del 5 Luglio 2017 Agenzia delle Entrate)  Dati del cointestatario: ");
                  testo.Append(ana.Nome + " " + ana.Cognome + " " + ana.CodiceFiscale);

                  // partitesto is reset before TroncaTesto fills it, so rows from an earlier call
                  // are not added again.
                  provider.partitesto = new List<string>();
                  provider.TroncaTesto(testo.ToString()) ;
                  foreach (var item in provider.partitesto)
                  {
                     CassaCorrente.ListaDettaglio.Add(new Cassadettaglio() { Descrizione = item.TrimStart() });
                  }
               }
            }
         }
      }

      /// <summary>
      /// ContiHotel holds one page as numbered properties such as Descrizione01 and Importo01,
      /// which are set through reflection. When rgdet reaches ContoNumeroRighe, the full page goes
      /// into ListaConti and a new headed page starts. For example, with 20 rows per page and rgdet
      /// at 20, the next text lands in Descrizione01 of the new page. Both conto and rgdet are
      /// passed by ref because they change.
      /// </summary>
      private void AggiungiRigoDettaglio(ref LibreriaModelStampe.Model.ContiHotel conto,  ParametriConto parametri, ref int rgdet, string nota, decimal? valore)
      {  
         if (rgdet >= DatiGeneraliHotel.ContoNumeroRighe)
         {
            ListaConti.Add(conto);
            conto = new LibreriaModelStampe.Model.ContiHotel();
            IntestaDocumento(conto, CassaCorrente, parametri);
            rgdet = 0;
         }
         rgdet += 1;
         conto.GetType().GetProperty("Descrizione" + rgdet.ToString("00")).SetValue(conto, nota, null);
         // A null valore writes only the description and leaves that row's amount unset.
         if (valore != null)
            conto.GetType().GetProperty("Importo" + rgdet.ToString("00")).SetValue(conto, valore, null);
      }
      /// <summary>
      /// Finishes the current page with totals, up to three VAT lines and, when
      /// swContoStampaIncassi is set, payment rows.
      /// </summary>
      private void ChiudiDocumento(ref LibreriaModelStampe.Model.ContiHotel conto, ParametriConto parametri)
      {
         int numerorigheutilizzate =CassaCorrente.ListaDettaglio.Count();
         // Works out how many rows the detail lines used on the last page. For example, 45 rows
         // with 20 per page gives 25 and then 5.
         while (numerorigheutilizzate > DatiGeneraliHotel.ContoNumeroRighe)
         {//se la prima stampa sballa il numero di righe
            numerorigheutilizzate -= DatiGeneraliHotel.ContoNumeroRighe.Value;
         }
         conto.Acconto = CassaCorrente.Acconto;
         conto.CaparraDeposito = CassaCorrente.CaparraDeposito;
         conto.Sconto = CassaCorrente.Sconto;
         conto.TotaleDocumento = CassaCorrente.TotaleDocumento;
         conto.CorrispettivoNonPagato = CassaCorrente.CorrispettivoNonPagato;
         conto.TassaSoggiorno = CassaCorrente.TassaSoggiorno;

         decimal totaleimponibile = 0;
         decimal totaleimposta = 0;
         int rif = 0;
         Libreria.Model.codiciiva iva;
         // Only the first three VAT entries are printed, into Imponibile1–3, Imposta1–3 and
         // Aliquota1–3. The totals cover only those entries, and are left unset when they are
         // zero.
         foreach (Cassaiva item in CassaCorrente.ListaIva)
         {
             rif++;
             totaleimponibile += item.Imponibile;
             if (item.Imposta!= null) totaleimposta += item.Imposta.Value;
             conto.GetType().GetProperty("Imponibile" + rif.ToString("0")).SetValue(conto, item.Imponibile, null);
             conto.GetType().GetProperty("Imposta" + rif.ToString("0")).SetValue(conto, item.Imposta, null);
             iva = provider.GetCodiceIVA(item.CodiceIva);
             // A non-zero rate prints the VAT code; an exempt code prints bridator exemption article
             // instead.
             if (iva != null)
                if (!FunzioniNumeriche.IsNullOrZero(iva.Aliquota))
                   conto.GetType().GetProperty("Aliquota" + rif.ToString("0")).SetValue(conto, iva.Codice, null);
                else
                   conto.GetType().GetProperty("Aliquota" + rif.ToString("0")).SetValue(conto, iva.ArticoloEsenzione, null);

             if (rif == 3)
             {
                break;
             }
         }
         if (totaleimponibile!=0)
            conto.TotaleImponibile= totaleimponibile;
         if (totaleimposta != 0)
            conto.TotaleImposta = totaleimposta;

         
         if (DatiGeneraliHotel.swContoStampaIncassi.GetValueOrDefault())
         {
            // Reserves one row per payment, plus one row for suspended amounts if there are any.
            var numerorighe = CassaCorrente.ListaIncassi.Count();
            if (CassaCorrente.ListaSospesi.Count() != 0)
               numerorighe++;
            // If the payments don't fit on the last page, the counter is set to full so the next
            // row starts a new page. Otherwise it is set so the payments fill the bottom rows. For
            // example, with 20 rows, 5 used and 3 needed, the counter becomes 17, so the payments
            // land in rows 18–20.
            if (DatiGeneraliHotel.ContoNumeroRighe - numerorigheutilizzate < numerorighe)
               numerorigheutilizzate = DatiGeneraliHotel.ContoNumeroRighe.Value;
            else
               numerorigheutilizzate = DatiGeneraliHotel.ContoNumeroRighe.Value - numerorighe;

            string testo = "Pagamenti:";
            foreach (Cassaincassi item in CassaCorrente.ListaIncassi)
            {
               // Columns are fixed by padding: the label takes 11 characters, the payment type up
               // to 25, the euro sign is at position 37, and the amount is nine wide. Only the
               // first row carries the "Pagamenti:" label.
               testo = testo.PadRight(11);
               Tipiincassi ti = ListaTipiIncasso.FirstOrDefault(x => x.Id == item.IdTipoIncasso);
               // Payments whose type is not found in ListaTipiIncasso are not printed.
               if (ti == null) continue;
               if (ti.Descrizione.Length > 25) testo += ti.Descrizione.Substring(0, 25); else testo += ti.Descrizione;
               testo = testo.PadRight(37) + "€" + item.Valore.ToString("#####0.00").PadLeft(9);
               AggiungiRigoDettaglio(ref conto, parametri, ref numerorigheutilizzate, testo, null);
               testo = string.Empty;
            }

            if (CassaCorrente.ListaSospesi.Count() != 0)
            {
               testo = "Sospesi:";
               // All suspended amounts are summed into a single row.
               decimal sospesotot = CassaCorrente.ListaSospesi.Select(s => s.Importo).Sum();
               testo = testo.PadRight(11) + " €" + sospesotot.ToString("#####0.00").PadLeft(9);
               AggiungiRigoDettaglio(ref conto, parametri, ref numerorigheutilizzate, testo, null);
            }
         }
      }


   }
}
