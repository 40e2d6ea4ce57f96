/*
 * Saves the current cash document in the cash-desk view model. Aggiorna validates CassaCorrente,
 * gives it a number when it has none, rebuilds the VAT lines of IC documents and writes it through
 * provider. It then updates ListaCassa and the linked deposits, open items or charges for the
 * document type, and closes or changes the page. It reads and changes state shared across the
 * partial class, such as OspiteCorrente, CliforCorrente, ListaScadenze, ListaDettagliPrecedenti
 * and the deferred-billing lists, so these must be loaded before it is called.
 */
using CassaHotel.Model;
using CassaHotel.VVModel.Enum;
using Controlli;
using GestioneAnagrafica;
using Libreria;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaModelStampe;
using LibreriaStampe;
using LibreriaStampe.Comanda;
using LibreriaStampe.RegistratoreCassa;
using LibreriaStampe.RegistratoreCassa.DatiIntestazione;
using LibreriaStampe.RegistratoreCassa.StatoApertura.ModelStampa;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Data;
using static Libreria.PartiteAperte;
using static Libreria.Lock;
using static Libreria.InfoPage;
namespace CassaHotel.VVModel
{
   public partial class CassaHotelVVM : INotifyPropertyChanged
   {

      #region Aggiorna
      /// <summary>
      /// Saves CassaCorrente after the holder, numbering and type checks, then runs the follow-up
      /// updates for bridator document type and leaves or changes the page. Every early return happens
      /// before provider.Aggiorna, except the ones inside the numbering block.
      /// </summary>
      internal void Aggiorna()
      {
         // In scalar-deposit mode the document needs a holder or a card. When the holder's
         // registry id matches a known customer, that customer's Id becomes IdCliente, which later
         // decides whether the deposit can be split over bookings. With only a card set, IdCliente
         // is left unchanged.
         if (swAccontoScalare)
         {
            if (!CassaCorrente.IdAnagraficaIntestatario.HasValue && !CassaCorrente.IdCarta.HasValue)
            {
               MessageBox.Show("Manca intestatario!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
               return;
            }
            Clifor clifor = ListaCliforCompleta.FirstOrDefault(x => x.IdAnagrafica == CassaCorrente.IdAnagraficaIntestatario);
            if (clifor != null)
               CassaCorrente.IdCliente = clifor.Id;
         }

         // When the licence code is 665, an RF document without a holder is refused.
         if (InfoGlobali.LicenzaUso == "665" && CassaCorrente.TipoDocumento == "RF" && CassaCorrente.IdAnagraficaIntestatario is null)
         { MessageBox.Show("Manca intestatario!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error); return; }


         // A non-zero CorrispettivoNonPagato is accepted only on an RF document whose Addebito is
         // not "A". Any other combination stops here.
         if ((CassaCorrente.TipoDocumento != "RF" || CassaCorrente.Addebito == "A") && !CassaCorrente.CorrispettivoNonPagato.IsNullOrZero())
         {
            MessageBox.Show("Impossibile inserire un corrispettivo non pagato in questo documento!");
            return;
         }

         bool swcontinua;
         // Only unnumbered documents enter this block. RF, NC and FT are expected to be numbered
         // already by printing, so they stop here. DC, EP and ID need a guest before they can go
         // on.
         if (CassaCorrente.NumeroDocumento == 0)
         {
            if (CassaCorrente.TipoDocumento is "RF" or "NC" or "FT")
            {
               MessageBox.Show("Documento non stampato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
               return;
            }
            if (CassaCorrente.TipoDocumento is "DC" or "EP" or "ID")
            {
               if (OspiteCorrente == null)
               {
                  MessageBox.Show("Impostare un ospite!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                  return;
               }
            }

            swcontinua = true;
            // For every type except IS, PF and FF, the user must confirm saving an unprinted
            // document. No is the default button and leaves without saving.
            if (CassaCorrente.TipoDocumento != "IS" && CassaCorrente.TipoDocumento != "PF" && CassaCorrente.TipoDocumento != "FF")
               if (MessageBox.Show("Documento non stampato! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                  return;

            if (CassaCorrente.NumeroDocumento.IsNullOrZero())
            {
               // The year selects the numbering counter. A document date with a year before 2000
               // is replaced by the year of the working date.
               int anno = CassaCorrente.DataDocumento.Year;
               if (anno < 2000)
                  anno = DatiGeneraliHotel.DataLavoro.Year;

               // Draws the next number of the CASSA counter. The counter is keyed by company,
               // activity, year and sezionale, plus a counter type derived from the document type
               // and the swNumerazioneNC setting.
               int num = Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, anno, CassaCorrente.Sezionale.ToInt(), LibreriaHotel.VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC), true);
               // ControlloNumerazione checks the drawn number. "D" (duplicate) stops the save and
               // "S" (missing predecessor) lets the user choose whether to go on. Any other result
               // keeps swcontinua true.
               switch (LibreriaHotelProvider.ControlloNumerazione(StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, anno, CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, num, DatiGeneraliHotel.swNumerazioneNC))
               {
                  case "D":
                     MessageBox.Show("Errore nella numerazione del documento: " + CassaCorrente.TipoDocumento + " " + num + " duplicato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                     swcontinua = false;
                     break;
                  case "S":
                     if (MessageBox.Show("Errore nella numerazione del documento: " + CassaCorrente.TipoDocumento + " " + num + " manca precedente! Continuo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.No)
                        swcontinua = false;
                     break;
               }
               // On abort, the drawn number is passed to ScalaNumerazione under the same counter
               // keys before returning, so the document keeps NumeroDocumento 0.
               if (!swcontinua)
               {
                  Varie.ScalaNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, anno, CassaCorrente.Sezionale.ToInt(), LibreriaHotel.VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC), num);
                  return;
               }
               CassaCorrente.NumeroDocumento = num;
            }
         }

         // IC documents have their VAT summary rebuilt from scratch. Each non-zero detail value is
         // added to the line of its VAT code, and the line is created on first use. For example,
         // details of 100 and 50 on one code and 30 on another give two lines, 150 and 30.
         if (CassaCorrente.TipoDocumento == "IC")
         {
            CassaCorrente.ListaIva = new ObservableCollection<Cassaiva>();
            foreach (var dettaglio in CassaCorrente.ListaDettaglio)
            {
               if (dettaglio.Valore != null && dettaglio.Valore != 0)
               {
                  Cassaiva iva = CassaCorrente.ListaIva.FirstOrDefault(x => x.CodiceIva == dettaglio.CodiceIva);
                  if (iva == null)
                  {
                     iva = new Cassaiva();
                     iva.CodiceIva = dettaglio.CodiceIva;
                     iva.Codiva = ListaCodiciIva.First(x => x.Codice              == dettaglio.CodiceIva);
                     CassaCorrente.ListaIva.Add(iva);
                  }
                  iva.Imponibile += dettaglio.Valore.Value;
               }
            }
            // The whole document discount comes off the first VAT line built. With the lines above
            // and a discount of 10, the first line becomes 140 and the second stays 30.
            if (!CassaCorrente.Sconto.IsNullOrZero())
               CassaCorrente.ListaIva[0].Imponibile -= CassaCorrente.Sconto.Value;
         }

         // Id 0 means the document has never been saved. The flag is taken before the save and
         // later decides whether the document is added to ListaCassa or replaced in it.
         bool swInserimento = false;
         if (CassaCorrente.Id == 0)
            swInserimento = true;
         if (CassaCorrente.IdAnagraficaIntestatario.HasValue && CassaCorrente.Intestatario != null)
            CassaCorrente.Intestazione = CassaCorrente.Intestatario.RagionprineVane;

         // IS and PF documents take their customer from CliforCorrente and their totals from the
         // running TotaleImporto. The incasso line is given the same value.
         if (CassaCorrente.TipoDocumento is "IS" or "PF")
         {
            CassaCorrente.IdCliente = CliforCorrente.Id;
            CassaCorrente.TotaleDocumento = TotaleImporto;
            CassaCorrente.TotaleComplessivo = TotaleImporto;
            CassaIncassiCorrente.Valore = TotaleImporto;
         }

         // TipoCalcolo "S" follows the scalar-deposit switch. A document no longer in that mode
         // goes back from "S" to "M", and any other value is kept.
         if (swAccontoScalare)
            CassaCorrente.TipoCalcolo = "S";
         else
         {
            if (CassaCorrente.TipoCalcolo == "S")
               CassaCorrente.TipoCalcolo = "M";
         }

         // RF, NC, FT and IC documents must pass ControlloDocumento. A false result returns before
         // anything is written.
         switch (CassaCorrente.TipoDocumento)
         {
            case "RF":
            case "NC":
            case "FT":
            case "IC":
               if (!ControlloDocumento())
                  return;
               break;
         }

         // Every step after this point runs only when the document has been written.
         if (!provider.Aggiorna(CassaCorrente))
         {
            MessageBox.Show("Aggiornamento non riuscito!");
            return;
         }
         // The agency's lock on FatturazioneDifferita is released only after a successful save.
         if (TipoDocumentoCorrente.Codice == "FD" && ContiDifferitiCorrente != null)
            UnLockTable("FatturazioneDifferita", ContiDifferitiCorrente.Agenzia.Id);
         // For RF documents, cash-register data with a receipt number and no stored record (Id 0)
         // are inserted through AggiornaDatiRT. An already stored record is updated through DatiRT
         // instead.
         if (CassaCorrente.TipoDocumento == "RF" && RispostaRT != null && !string.IsNullOrEmpty(RispostaRT.NrScontrino) && DatiRT.Id == 0)
            AggiornaDatiRT();
         else if (CassaCorrente.TipoDocumento == "RF" && DatiRT.Id != 0)
         {
            DatiRT.AggiornaDatiRT(DatiRT);
         }

         if (swInserimento)
         {
            // A new document joins the list only if bridator date matches the current filter date. The
            // list is then re-sorted by type, sezionale, number and cassa number. Because the
            // collection is replaced, the view is taken again and bridator filter set again.
            if (DataFiltro == CassaCorrente.DataDocumento)
            {
               ListaCassa.Add(CassaCorrente);
               ListaCassa = new ObservableCollection<Cassa>(listacassa.OrderBy(o => o.TipoDocumento).ThenBy(o => o.Sezionale).ThenBy(o => o.NumeroDocumento).ThenBy(o => o.NumeroCassa));
               ListaCassaView = CollectionViewSource.GetDefaultView(ListaCassa);
               ListaCassaView.Filter = ListaCassaFiltro;
            }
         }
         else
         {
            // An existing document is swapped in at its own index, which keeps the list order.
            // First requires the document to be present in ListaCassa.
            Cassa CassaInCollezione = ListaCassa.First(x => x.Id == CassaCorrente.Id);
            int indice = ListaCassa.IndexOf(CassaInCollezione);
            ListaCassa[indice] = CassaCorrente;
         }

         // Fallback chain for the heading: the holder's name set earlier, then the description,
         // then the first detail's service description, then that detail's own description.
         if (string.IsNullOrEmpty(CassaCorrente.Intestazione))
            CassaCorrente.Intestazione = CassaCorrente.Descrizione;
         if (string.IsNullOrEmpty(CassaCorrente.Intestazione) && CassaCorrente.ListaDettaglio.FirstOrDefault() != null)
         {
            if (CassaCorrente.ListaDettaglio.First().Servizio != null)
               CassaCorrente.Intestazione = CassaCorrente.ListaDettaglio.First().Servizio.Descrizione;
            else
               CassaCorrente.Intestazione = CassaCorrente.ListaDettaglio.First().Descrizione;
         }

         // Type-specific follow-ups run after the save, so they can use the document's stored Id
         // and number.
         switch (CassaCorrente.TipoDocumento)
         {
            case "DC":
            case "ID":
            case "EP":
               if (OspiteCorrente != null)
                  CassaCorrente.Intestazione = OspiteCorrente.Descrizione;
               provider.AggiornaCassaAcconti(CassaCorrente, OspiteCorrente);
               break;
            case "RC":
            case "RD":
            case "RP":
               // RC, RD and RP read OspiteCorrente without a null check, so a guest must be set
               // for these types. The movement is then linked to CassaAccontoCorrente.
               CassaCorrente.Intestazione = OspiteCorrente.Descrizione;
               provider.AggiornaCassaDettaglioAcconto(CassaCorrente, CassaAccontoCorrente);
               break;
            case "IS":
            case "PF":
               CassaCorrente.Intestazione = CliforCorrente.RagionprineVane;
               provider.AggiornaPartite(CassaCorrente, ListaScadenze);
               // When the user accepts, schedules with a non-zero amount or allowance are copied
               // into Model.Scadenze objects. They are shown modally in the DettagliIncasso.rdlc
               // report, with two heading parameters built from the customer code, name, document
               // date and number.
               if (MessageBox.Show("Vuoi l'elenco delle scadenze movimentate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
               {
                  ObservableCollection<Model.Scadenze> listascadenze = new ObservableCollection<Model.Scadenze>();
                  foreach (var scad in ListaScadenze.Where(x => x.Importo != 0 || x.Abbuono != 0))
                  {
                     Model.Scadenze cs = new Model.Scadenze();
                     scad.CopiaProprieta(cs);
                     listascadenze.Add(cs);
                  }
                  List<ParametriReport> PR = new List<ParametriReport>();
                  ParametriReport param = new ParametriReport();
                  param.Nome = "Intestazione1";
                  param.Valore = "Dettaglio incasso/pagamento " + CliforCorrente.Codice + " " + CliforCorrente.RagionprineVane;
                  PR.Add(param);
                  param = new ParametriReport();
                  param.Nome = "Intestazione2";
                  param.Valore = "del " + CassaCorrente.DataDocumento.ToShortDateString() + " nr. " + CassaCorrente.NumeroDocumento;
                  PR.Add(param);
                  ElsatixRepo dd = new ElsatixRepo("CassaHotel", listascadenze, "DettagliIncasso.rdlc", PR);
                  dd.ShowDialog();
               }

               break;
            case "NC":
               // An NC document settles the open items in ListaSospesiNC through its incasso
               // lines.
               provider.AggiornaPartiteIncassi(CassaCorrente, ListaSospesiNC);
               break;
            default:
               // A scalar deposit with no customer is stored as an unlinked deposit. With a
               // customer, the user can split it over bookings in WPFCassaHotelPeriodo, which
               // receives this view model.
               if (swAccontoScalare)
               {
                  if (CassaCorrente.IdCliente.IsNullOrZero())
                  {
                     provider.AggiornaCassaAcconti(CassaCorrente, null);
                  }
                  else
                  {
                     if (MessageBox.Show("Vuoi splittare l'acconto sulle prenotazioni?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                     {
                        provider.AggiornaCassaAcconti(CassaCorrente, null);
                     }
                     else
                     {
                        WPFCassaHotelPeriodo wind = new WPFCassaHotelPeriodo(this);
                        wind.ShowDialog();
                     }
                  }
               }
               else if (CassaCorrente.TipoDocumento == "CP")
               {
                  // Loads the deposits linked to the document just saved, found by its Id.
                  ObservableCollection<Cassaacconti> CaparreCassa = provider.CaricaCaparre(CassaCorrente.Id);
                  // The booking is offered an update only when the document holds exactly one
                  // deposit and bridator amount differs from the document total.
                  if (CaparreCassa.Count() == 1 && CaparreCassa[0].Importo != CassaCorrente.TotaleDocumento)
                  {
                     if (MessageBox.Show("Vuoi aggiornare la prenotazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                     {
                        provider.AggiornaCaparra(CaparreCassa[0].Id, CassaCorrente.TotaleDocumento);
                     }
                  }
               }


               break;
         }


         // Deferred billing: after the save, the billed accounts are removed from the agency's
         // list and the page flow follows what remains.
         if (TipoDocumentoCorrente.Codice == "FD")
         {
            if (ContiDifferitiCorrente != null)
            {
               // An Excel file is produced when the licence code is 846 or the agency's invoice
               // type is "EF".
               if (InfoGlobali.LicenzaUso == "846" || ContiDifferitiCorrente.Agenzia.htlTipoInvoiceJet2 == "EF")
                  FileExcelClub();

               // Selected accounts are the ones just billed, so they are removed. An agency with
               // none left is dropped. Otherwise bridator count and total are recomputed: accounts of
               // 100, 200 and 50 with the 200 billed leave 2 accounts for 150.
               ContiDifferitiCorrente.ListaConti = new ObservableCollection<ContoDifferito>(ContiDifferitiCorrente.ListaConti.Where(x => !x.Selezione));

               if (ContiDifferitiCorrente != null)
               {
                  if (ContiDifferitiCorrente.ListaConti.Count() == 0)
                  {
                     ListaContiDifferiti.Remove(ContiDifferitiCorrente);
                  }
                  else
                  {
                     ContiDifferitiCorrente.NumeroConti = ContiDifferitiCorrente.ListaConti.Count();
                     ContiDifferitiCorrente.ImportoConti = ContiDifferitiCorrente.ListaConti.Select(x => x.Conto.TotaleDocumento).Sum().ToDecimal();
                  }
               }
            }
            // With no agencies left the page closes. Otherwise the incasso, sospeso, modifica and
            // dettaglio switches are re-enabled and the deferred-billing filter page is shown
            // again.
            if (ListaContiDifferiti.Count() == 0)
               EsciPage(ListaUC);
            else
            {
               swAbilitaIncasso = true;
               swAbilitaSospeso = true;
               swAbilitaModifica = true;
               swAbilitaDettaglio = true;
               CambiaPage<UCCassaHotelFiltroFD>(ListaUC, this);
            }

            // Current rows are summed into ListaDettagliPrecedenti by service, department and unit
            // value. Any entry whose summed ValoreModificato differs from bridator Valore is sent to
            // AggiornaAddebiti. For example, a previous 60 against two current rows of 20 gives
            // 40, so it is sent. Rows without a service or unit value are ignored.
            foreach (var dettagliocorpo in CassaCorrente.ListaDettaglio)
            {
               if (dettagliocorpo.IdServizi != null && dettagliocorpo.ValoreUnitario != null)
               {
                  Cassadettaglio PrecedenteDettaglio = ListaDettagliPrecedenti.FirstOrDefault(x => x.IdServizi == dettagliocorpo.IdServizi && x.IdReparto == dettagliocorpo.IdReparto && x.ValoreUnitario == dettagliocorpo.ValoreUnitario);
                  if (PrecedenteDettaglio == null)
                  {
                     PrecedenteDettaglio = new Cassadettaglio { IdServizi = dettagliocorpo.IdServizi, IdReparto = dettagliocorpo.IdReparto, ValoreUnitario = dettagliocorpo.ValoreUnitario };
                     ListaDettagliPrecedenti.Add(PrecedenteDettaglio);
                  }
                  PrecedenteDettaglio.ValoreModificato = PrecedenteDettaglio.ValoreModificato.AggiungiValore(dettagliocorpo.Valore);
               }
            }
            // The count only decides whether to call AggiornaAddebiti. The call then receives the
            // same filtered entries, evaluated again.
            int numaddeb = ListaDettagliPrecedenti.Where(x => x.Valore != x.ValoreModificato).Count();
            if (numaddeb != 0)
               provider.AggiornaAddebiti(CassaCorrente, ListaDettagliPrecedenti.Where(x => x.Valore != x.ValoreModificato));

         }
         else if (CassaAnnullamento != null)
         {
            // A document that replaces a cancelled one compares charges in the same way.
            // CambiaCassaAnnullammento then links the cancelled document's Id to the new Id before
            // the page closes.
            foreach (var dettagliocorpo in CassaCorrente.ListaDettaglio)
            {
               if (dettagliocorpo.IdServizi != null && dettagliocorpo.ValoreUnitario != null)
               {
                  Cassadettaglio PrecedenteDettaglio = ListaDettagliPrecedenti.FirstOrDefault(x => x.IdServizi == dettagliocorpo.IdServizi && x.IdReparto == dettagliocorpo.IdReparto && x.ValoreUnitario == dettagliocorpo.ValoreUnitario);
                  if (PrecedenteDettaglio == null)
                  {
                     PrecedenteDettaglio = new Cassadettaglio { IdServizi = dettagliocorpo.IdServizi, IdReparto = dettagliocorpo.IdReparto, ValoreUnitario = dettagliocorpo.ValoreUnitario };
                     ListaDettagliPrecedenti.Add(PrecedenteDettaglio);
                  }
                  PrecedenteDettaglio.ValoreModificato = PrecedenteDettaglio.ValoreModificato.AggiungiValore(dettagliocorpo.Valore);
               }
            }
            int numaddeb = ListaDettagliPrecedenti.Where(x =>  x.Valore !=  x.ValoreModificato).Count();
            if (numaddeb != 0)
               provider.AggiornaAddebiti(CassaCorrente, ListaDettagliPrecedenti.Where(x => x.Valore != x.ValoreModificato));

            provider.CambiaCassaAnnullammento(CassaAnnullamento.Id, CassaCorrente.Id);
            EsciPage(ListaUC);
         }
         else if (TipoDocumentoCorrente.Codice == "EV" || TipoDocumentoCorrente.Codice == "ES")
         {
            // For EV and ES only rows tied to an event charge (IdAddebitoEvento above 0) are
            // summed into ListaDettagliPrecedenti.
            foreach (var dettagliocorpo in CassaCorrente.ListaDettaglio.Where(z => z.IdAddebitoEvento > 0))
            {
               if (dettagliocorpo.IdServizi != null && dettagliocorpo.ValoreUnitario != null)
               {
                  Cassadettaglio PrecedenteDettaglio = ListaDettagliPrecedenti.FirstOrDefault(x => x.IdServizi == dettagliocorpo.IdServizi && x.IdReparto == dettagliocorpo.IdReparto && x.ValoreUnitario == dettagliocorpo.ValoreUnitario);
                  if (PrecedenteDettaglio == null)
                  {
                     PrecedenteDettaglio = new Cassadettaglio { IdServizi = dettagliocorpo.IdServizi, IdReparto = dettagliocorpo.IdReparto, ValoreUnitario = dettagliocorpo.ValoreUnitario };
                     ListaDettagliPrecedenti.Add(PrecedenteDettaglio);
                  }
                  PrecedenteDettaglio.ValoreModificato = PrecedenteDettaglio.ValoreModificato.AggiungiValore(dettagliocorpo.Valore);
               }
            }
            // Only entries with an event-charge id are counted, so a change to the other entries
            // alone does not trigger AggiornaAddebiti.
            int numaddeb = ListaDettagliPrecedenti.Where(x => x.IdAddebitoEvento > 0 && x.Valore != x.ValoreModificato).Count();
            if (numaddeb != 0)
               provider.AggiornaAddebiti(CassaCorrente, ListaDettagliPrecedenti.Where(x => x.Valore != x.ValoreModificato));
            // Event rows are always sent with the document Id, whether or not any charge changed,
            // before the page closes.
            provider.AggiornaAddebitiEvento(CassaCorrente.Id,CassaCorrente.ListaDettaglio.Where(z => z.IdAddebitoEvento > 0));
            EsciPage(ListaUC);
         }
         else
            EsciPage(ListaUC);
      }
      #endregion

   }
}
