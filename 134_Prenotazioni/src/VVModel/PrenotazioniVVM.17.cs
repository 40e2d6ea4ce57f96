/*
 * Part of the bookings view model that edits a stay detail's discounts and meal days, opens the
 * booking history and printed lists, and moves guests between assignable rooms. Edits work on a
 * current object (ScontoCorrente, PastoCorrente, ComponenteCorrente) bound to the edit dialogs. An
 * update checks it against the current detail's arrival and departure dates, adds it to the
 * detail's list when new, clears it, resets swAggiornamento and flags the booking as modified.
 * Room assignment treats ListaCamereAssegnazione as a pool of rooms with remaining guest places: a
 * place is given back when a guest leaves a room and taken when a guest enters.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Printing;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using LibreriaMath = Libreria.FunzioniNumeriche;
using Prenotazioni.Model;
using System.ComponentModel;
using System.Windows.Input;
using Microsoft.EntityFrameworkCore;
using Microsoft.Win32;
using Main;
using Libreria;
using System.Windows.Threading;

namespace Prenotazioni.VVModel
{
 public partial class PrenotazioniVVM : INotifyPropertyChanged
 {
  #region ScontiPrenotazioni

  /// <summary>
  /// Validates ScontoCorrente in order and stops at the first failing check with an error message,
  /// leaving the edit open so the user can correct it.
  /// </summary>
  internal void AggiornaSconto()
  {
   //Controlli
   if (ScontoCorrente.Sconto == null || Libreria.FunzioniNumeriche.IsNullOrZero(ScontoCorrente.Valore))
   {
    MessageBox.Show("Sconto non corretto.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
    return;
   }
   // The start date is required and must fall between arrival and departure inclusive; with
   // arrival on the 10th and departure on the 15th, a start on the 16th is rejected.
   if (ScontoCorrente.DataInizio == DateTime.MinValue || (ScontoCorrente.DataInizio != DateTime.MinValue && (ScontoCorrente.DataInizio < DettaglioCorrente.DataArrivo || ScontoCorrente.DataInizio > DettaglioCorrente.DataPartenza)))
   {
    MessageBox.Show("Data iniziale non valida", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
    return;
   }
   // A null or MinValue end date is accepted as open-ended; a set end date is rejected here only
   // when it is outside the stay and also earlier than the hotel's working date.
   if (ScontoCorrente.DataFine != null && ScontoCorrente.DataFine != DateTime.MinValue && (ScontoCorrente.DataFine < DettaglioCorrente.DataArrivo || ScontoCorrente.DataFine > DettaglioCorrente.DataPartenza) && ScontoCorrente.DataFine < DatiGeneraliHotel.DataLavoro)
   {
    MessageBox.Show("Data finale non valida", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
    return;
   }
   if (ScontoCorrente.DataFine != null && ScontoCorrente.DataFine != DateTime.MinValue && ScontoCorrente.DataFine < ScontoCorrente.DataInizio)
   {
    MessageBox.Show("Date non valide", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
    return;
   }
   //Controllo di sovrapposizione
   Prenotazionisconti sconto = DettaglioCorrente.ListaSconti.FirstOrDefault(x => x.IdScontiSupplementi == ScontoCorrente.IdScontiSupplementi && x.DataInizio == ScontoCorrente.DataInizio && x.TipoAddebito == ScontoCorrente.TipoAddebito);
   // Matching the object being edited does not count as a duplicate; a real match on discount,
   // start date and charge type only asks for confirmation, and Yes keeps both entries.
   if (sconto != null && sconto != ScontoCorrente)
   {
    if (MessageBox.Show("Sconto già presente! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
     return;
   }
   //Aggiorna la lista
   if (DettaglioCorrente.ListaSconti.IndexOf(ScontoCorrente) < 0)
   {
    // The list is replaced by a new collection sorted by start date, then discount code, so
    // bindings to ListaSconti see the new order.
    DettaglioCorrente.ListaSconti.Add(ScontoCorrente);
    DettaglioCorrente.ListaSconti = new ObservableCollection<Prenotazionisconti>(DettaglioCorrente.ListaSconti.OrderBy(o => o.DataInizio).ThenBy(o => o.Sconto.Codice));
   }
   // Clearing the current discount closes the edit; the booking is marked modified so the change
   // gets saved.
   ScontoCorrente = null;
   swAggiornamento = false;
   ItemCorrente.swModificato = true;

   // Charges are recalculated for the new discounts only when LeggiAddebitiDettaglio returns true
   // for this detail's Id.
   if (provider.LeggiAddebitiDettaglio(DettaglioCorrente.Id))
    provider.AggiornaScontoAddebiti(DettaglioCorrente);

    }

  /// <summary>
  /// A discount that was never added to the list is simply discarded; otherwise it is removed, and
  /// the same reset and charge refresh as AggiornaSconto follow.
  /// </summary>
  internal void CancellaSconto()
  {
   if (DettaglioCorrente.ListaSconti.IndexOf(ScontoCorrente) >= 0)
    DettaglioCorrente.ListaSconti.Remove(ScontoCorrente);
   ScontoCorrente = null;
   swAggiornamento = false;
   ItemCorrente.swModificato = true;

   if (provider.LeggiAddebitiDettaglio(DettaglioCorrente.Id))
    provider.AggiornaScontoAddebiti(DettaglioCorrente);
  }

  /// <summary>
  /// The season is taken from the first entry of the price list's ListaDate, in that list's own
  /// order, whose start is on or before arrival; its discounts are offered in a modal dialog.
  /// </summary>
  internal void PrendiScontoContratto()
  {
   Ctrhotel ctrhotel = PrendiListino(ItemCorrente.IdCtrHotel);
   var data = ctrhotel.ListaDate.FirstOrDefault(x => x.DataInizio <= DettaglioCorrente.DataArrivo);
   Ctrhotelstagioni stagione = CercaStagione(ctrhotel, data.IdCtrHotelStagioni);
   WPFPrenotazioniScontiContratto finestra = new WPFPrenotazioniScontiContratto(this, stagione);
   finestra.ShowDialog();
  }

  /// <summary>
  /// Same season lookup as PrendiScontoContratto, opening the dialog for the contract's charges
  /// instead.
  /// </summary>
  internal void PrendiAddebitoContratto()
  {
   Ctrhotel ctrhotel = PrendiListino(ItemCorrente.IdCtrHotel);
   var data = ctrhotel.ListaDate.FirstOrDefault(x => x.DataInizio <= DettaglioCorrente.DataArrivo);
   Ctrhotelstagioni stagione = CercaStagione(ctrhotel, data.IdCtrHotelStagioni);
   WPFPrenotazioniAddebitiContratto finestra = new WPFPrenotazioniAddebitiContratto(this, stagione);
   finestra.ShowDialog();
  }

  #endregion

  #region Pasti

  /// <summary>
  /// Proposes the day after the last meal entry, which AggiornaPasto keeps sorted by date, or
  /// arrival when the list is empty.
  /// </summary>
  internal void AggiungiPasto()
  {
   PastoCorrente = new Prenotazionipasti();
   if (DettaglioCorrente.ListaPasti.Count != 0)
   {
    // With departure on the 13th, a last entry on the 12th proposes the 13th, while a last entry
    // on the 13th gives the 14th, which is reset to MinValue so the user must pick a date.
    PastoCorrente.Data = DettaglioCorrente.ListaPasti.Last().Data.AddDays(1);if (PastoCorrente.Data > DettaglioCorrente.DataPartenza)
     PastoCorrente.Data = DateTime.MinValue;
   }
   else
    PastoCorrente.Data = DettaglioCorrente.DataArrivo;
   swAggiornamento = true;
  }

  /// <summary>
  /// The existing entry is edited in place, so field changes show in the list before AggiornaPasto
  /// runs.
  /// </summary>
  internal void ModificaPasto(Prenotazionipasti prenotazionipasti)
  {
   PastoCorrente = prenotazionipasti;
   swAggiornamento = true;
  }

  internal void AggiornaPasto()
  {
   // The date must be set and lie between arrival and departure inclusive.
   if (LibreriaMath.IsNullOrZero(PastoCorrente.Data) || (!LibreriaMath.IsNullOrZero(PastoCorrente.Data) && (PastoCorrente.Data < DettaglioCorrente.DataArrivo || PastoCorrente.Data > DettaglioCorrente.DataPartenza)))
   {
    MessageBox.Show("Data non valida", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
    return;
   }

   //Aggiorna la lista
   Prenotazionipasti pasto = DettaglioCorrente.ListaPasti.FirstOrDefault(x => x.Data == PastoCorrente.Data);
   // Only one meal entry per date is allowed; unlike discounts, a duplicate is refused without
   // asking.
   if (pasto != null && pasto != PastoCorrente)
   {
    MessageBox.Show("Data già presente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
    return;
   }
   if (DettaglioCorrente.ListaPasti.IndexOf(PastoCorrente) < 0)
   {
    DettaglioCorrente.ListaPasti.Add(PastoCorrente);
    DettaglioCorrente.ListaPasti = new ObservableCollection<Prenotazionipasti>(DettaglioCorrente.ListaPasti.OrderBy(o => o.Data));
   }

   //Eventuale aggiornamento di dal giorno in poi
   if (PastoCorrente.swInteroPeriodo && PastoCorrente.Data < DettaglioCorrente.DataPartenza.AddDays(-1))
   {
    // With swInteroPeriodo, every following night up to the day before departure gets the same
    // four meal flags, creating missing days; with departure on the 15th and a meal on the 11th,
    // the 12th, 13th and 14th are set.
    DateTime giorno = PastoCorrente.Data.AddDays(1);

    for (; giorno < DettaglioCorrente.DataPartenza; giorno = giorno.AddDays(1))
    {
     pasto = DettaglioCorrente.ListaPasti.FirstOrDefault(x => x.Data == giorno);
     if (pasto == null)
     {
      pasto = new Prenotazionipasti();
      pasto.Data = giorno;
      DettaglioCorrente.ListaPasti.Add(pasto);
     }
     pasto.swBreakFast = PastoCorrente.swBreakFast;
     pasto.swLunch = PastoCorrente.swLunch;
     pasto.swDinner = PastoCorrente.swDinner;
     pasto.swCestino = PastoCorrente.swCestino;
     // The collection is rebuilt sorted after each day; the lookups above do not depend on order.
     DettaglioCorrente.ListaPasti = new ObservableCollection<Prenotazionipasti>(DettaglioCorrente.ListaPasti.OrderBy(o => o.Data));
    }
   }

   //Cambio a tutte le camere
   if (swCambioTutti)
   {
    // With swCambioTutti, the same flags go to every other detail of the booking, told apart by
    // CodiceHash, for the current day alone or from it to the last night when the whole period
    // applies.
    DateTime giornoIni = PastoCorrente.Data;
    DateTime giornoFin = PastoCorrente.Data;
    if (PastoCorrente.swInteroPeriodo && PastoCorrente.Data < DettaglioCorrente.DataPartenza.AddDays(-1))
     giornoFin = DettaglioCorrente.DataPartenza.AddDays(-1);
    foreach (Prenotazionidettaglio item in ItemCorrente.ListaDettaglio.Where(x => x.CodiceHash != DettaglioCorrente.CodiceHash))
    {
     DateTime giorno = giornoIni;
     for (; giorno <= giornoFin; giorno = giorno.AddDays(1))
     {
      pasto = item.ListaPasti.FirstOrDefault(x => x.Data == giorno);
      if (pasto == null)
      {
       pasto = new Prenotazionipasti();
       pasto.Data = giorno;
       item.ListaPasti.Add(pasto);
      }
      pasto.swBreakFast = PastoCorrente.swBreakFast;
      pasto.swLunch = PastoCorrente.swLunch;
      pasto.swDinner = PastoCorrente.swDinner;
      pasto.swCestino = PastoCorrente.swCestino;
      // Each other detail's list is replaced sorted by date, as for the current detail.
      item.ListaPasti = new ObservableCollection<Prenotazionipasti>(item.ListaPasti.OrderBy(o => o.Data));
     }
    }
   }


   // Reset happens only after the copies because the loops read PastoCorrente's flags and date.
   PastoCorrente = null;
   swAggiornamento = false;
   ItemCorrente.swModificato = true;
  }

  /// <summary>
  /// PastoCorrente is still read after its own removal, to find same-date entries in other details,
  /// so it is cleared only at the end.
  /// </summary>
  internal void CancellaPasto()
  {
   if (DettaglioCorrente.ListaPasti.IndexOf(PastoCorrente) >= 0)
    DettaglioCorrente.ListaPasti.Remove(PastoCorrente);

   //Cambio a tutte le camere
   if (swCambioTutti)
   {
    // Only other details with a non-empty meal list are visited; their entry for the same date is
    // removed when present.
    foreach (var item in ItemCorrente.ListaDettaglio.Where(x => x.CodiceHash != DettaglioCorrente.CodiceHash && x.ListaPasti != null && x.ListaPasti.Count() != 0))
    {
     Prenotazionipasti pasto = item.ListaPasti.FirstOrDefault(x => x.Data == PastoCorrente.Data);
     if (pasto != null)
      item.ListaPasti.Remove(pasto);
    }
   }


   PastoCorrente = null;
   swAggiornamento = false;
   ItemCorrente.swModificato = true;
  }

  #endregion

  #region ModuloStoricoPrenotazione

  /// <summary>
  /// ItemCorrente is overwritten before its null check, so an unknown number leaves it null and the
  /// page is not opened.
  /// </summary>
  internal void StoricoPrenotazione(int? progressivo)
  {
   if (progressivo == null)
    return;

   ItemCorrente = GetPrenotazione(progressivo.Value);
   if (ItemCorrente == null)
    return;
   Interventi = provider.GetStoricoInterventi(ItemCorrente.Id);

   //Controllo file mancanti
   string destinazione = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Data\Storico\";
   // The shared history folder is created when absent so that listing its files cannot fail.
   if (!Directory.Exists(destinazione))
    Directory.CreateDirectory(destinazione);
   string[] files = Directory.GetFiles(destinazione);
   foreach (Storicoprenotazioni item in Interventi)
   {
    // Entries with neither inline JSON nor a progressive number expect an archive named by Id
    // padded to ten digits, for example Id 42 as 0000000042.zip; the annotation changes only in
    // memory.
    if (string.IsNullOrEmpty(item.FileJson) && LibreriaMath.IsNullOrZero(item.Progressivo))
    {
     // The match is an exact comparison of full paths, built with the same folder prefix that
     // GetFiles returns.
     if ((files.FirstOrDefault(x => x == destinazione + item.Id.ToString("0000000000") + ".zip")) == null && item.Annotazioni != "PRENOTAZIONE CANCELLATA")
      item.Annotazioni = "Manca file dettaglio intervento";
    }
   }

   // The page is pushed onto ListaUC, and Peek returns it so the header can show the booking's
   // name and date range.
   InfoPage.VediPage<UCPrenotazioniStorico>(ListaUC, this);
   UCPrenotazioniStorico pr = ListaUC.Peek() as UCPrenotazioniStorico;
   if (pr != null)
    pr.lblPrenotazione.Text = "Prenotazione : " + ItemCorrente.Descrizione + " " + ItemCorrente.DataInizio.ToString("dd/MM/yyyy") + "-" + ItemCorrente.DataFine.ToString("dd/MM/yyyy");
  }

  internal Model.Prenotazioni GetPrenotazioneById(int idprenotazione)
  {
   return provider.GetPrenotazioneById(idprenotazione);
  }

  /// <summary>
  /// Leaves the history page opened by StoricoPrenotazione.
  /// </summary>
  public void EsciPageStorico()
  {
   InfoPage.EsciPage(ListaUC);
  }

  /// <summary>
  /// Shown when an edit is attempted while browsing a booking's history.
  /// </summary>
  internal void MessaggioConfronto()
  {
   MessageBox.Show("Operazione non consentita in storico prenotazione");
  }
  #endregion

  #region ModuloStampeElenco
  /// <summary>
  /// Reloads the bookings from the provider with every current filter, so the printout reflects the
  /// filters rather than what is on screen.
  /// </summary>
  public void StampaElenco()
  {
   Mouse.OverrideCursor = Cursors.Wait;
   ListaPrenotazioni = new ObservableCollection<Prenotazioni.Model.Prenotazioni>();
   ListaPrenotazioni = provider.GetPrenotazioni(DataInizioFiltro, DataFineFiltro, DescrizioneFiltro, CliforFiltro, ReferenteFiltro, MercatoFiltro, CanaleFiltro, ListaStatoFiltro, IdStrutturaRicettivaFiltro, swCamereDaAssegnare, VoucherFiltro, swSoloDateArrivo, swSoloScadute, swSoloGruppi, TipologiaFiltro, RisorsaFiltro, IntermediarioFiltro, PackageFiltro);
   List<ParametriReport> parametri = new List<ParametriReport>();
   string struttura = string.Empty;
   // With a single property, bridator name is always printed, whatever the filter says.
   if (ListaStruttureRicettive.Count == 1)
    struttura = ListaStruttureRicettive.First().Descrizione;
   else
   {
    // With several properties, a null filter prints as all properties, otherwise the filtered
    // property's description.
    if (IdStrutturaRicettivaFiltro == null)
     struttura = "Tutte";
    else
     struttura = ListaStruttureRicettiveFiltro.FirstOrDefault(x => x.Id == IdStrutturaRicettivaFiltro).Descrizione;
   }

   // Yes sorts by description, No keeps the provider's order, and Cancel stops before printing
   // while restoring the cursor.
   MessageBoxResult scelta = MessageBox.Show("Ordine alfabetico?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.No);
   if (scelta == MessageBoxResult.Cancel)
   {
    Mouse.OverrideCursor = Cursors.Arrow;
    return;
   }
   if (scelta == MessageBoxResult.Yes)
    ListaPrenotazioni = new ObservableCollection<Prenotazioni.Model.Prenotazioni>(ListaPrenotazioni.OrderBy(x=>x.Descrizione));
   // Filter dates print as dd/MM/yyyy; null or MinValue print as an empty string.
   parametri.Add(new ParametriReport { Nome = "DallaData", Valore = (DataInizioFiltro != null && DataInizioFiltro != DateTime.MinValue ? ((DateTime)DataInizioFiltro).ToString("dd/MM/yyyy") : string.Empty) });
   parametri.Add(new ParametriReport { Nome = "AllaData", Valore = (DataFineFiltro != null && DataFineFiltro!= DateTime.MinValue ? ((DateTime)DataFineFiltro).ToString("dd/MM/yyyy") : string.Empty) });
   parametri.Add(new ParametriReport { Nome = "Struttura", Valore = struttura});
   // The report dialog is modal, so the wait cursor is restored only after it is closed.
   ElsatixRepo stampereport = new ElsatixRepo("Prenotazioni",ListaPrenotazioni, "ElencoPrenotazioni.rdlc", parametri);
   stampereport.ShowDialog();
   Mouse.OverrideCursor = Cursors.Arrow;
  }

  /// <summary>
  /// Prende i presenti di una struttura ricettiva
  /// </summary>
  internal void ElencoPresenti()
  {
   // Zero means no property chosen; when there is no filter and only one property, that one is
   // used.
   int idstrutturaricettiva = 0;
   if (IdStrutturaRicettivaFiltro.HasValue)
    idstrutturaricettiva = IdStrutturaRicettivaFiltro.Value;
   if (idstrutturaricettiva == 0 && ListaStruttureRicettive.Count() == 1)
    idstrutturaricettiva = ListaStruttureRicettive.First().Id.Value;
   if(idstrutturaricettiva == 0)
   {
    MessageBox.Show("Impostare una struttura ricettiva!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
    return;

   }
   // Lists the guests present on the hotel's working date; the default view is taken after the
   // page opens so it can sort and filter the list.
   ListaPresenti = provider.GetPresenti(idstrutturaricettiva, DatiGeneraliHotel.DataLavoro);
   InfoPage.VediPage<UCPrenotazioniPresenti>(ListaUC, this);
   ListaPresentiView = CollectionViewSource.GetDefaultView(ListaPresenti);
  }
  #endregion

  /// <summary>
  /// Controlla il cambiamento della risorsa assegnata e eventuale spostamento al dettaglio corrispondente
  /// </summary>
  /// <param name="componente"></param>
  /// <param name="cameradaassegnare"></param>
  internal void ControlloDettaglioRisorsaAssegnataComponente(Prenotazionicomponenti componente, Prenotazionirisorse cameradaassegnare)
  {
   // A null room leaves the guest and the pool unchanged.
   if (cameradaassegnare == null)
    return;

   Prenotazionirisorse item = null;
   // The guest's previous room goes back into the assignable list. Bridator guest count is increased,
   // or it is re-added as a clone with one guest, keeping the list sorted by room code.
   if (componente.CameraArrivo != null)
   {
    // Pool entries are matched by CodiceHash, since the pool may hold clones rather than the
    // guest's own room object.
    item = ListaCamereAssegnazione.FirstOrDefault(x => x.CodiceHash == componente.CameraArrivo.CodiceHash);
    if (item != null)
    {
     item.NumeroOspiti++;
    }
    else
    {
     item = componente.CameraArrivo.Clone() as Prenotazionirisorse;
     item.NumeroOspiti = 1;
     ListaCamereAssegnazione.Add(item);
     ListaCamereAssegnazione = new  
      ObservableCollection<Prenotazionirisorse>(ListaCamereAssegnazione.OrderBy(o=>o.CodiceRisorsa));
    }
   }

   // The new room is set before moving the guest; it must belong to one of the booking's details,
   // since First throws when none has it.
   componente.CameraArrivo = cameradaassegnare;

   //Cerco nel dettaglio se esiste la risorsa assegnata
   Prenotazionidettaglio dettaglio = ItemCorrente.ListaDettaglio.First(x => x.ListaCamere.FirstOrDefault(s => s.CodiceHash == cameradaassegnare.CodiceHash) != null);
   //Se c'è sposto la componente di camera
   if (dettaglio != null && dettaglio.Id != componente.IdPrenotazioniDettaglio)
   {
    //Cambio la codice hash e il proprietario dalla pernotttante
    componente.CodiceHashDettaglio = dettaglio.CodiceHash;
    
    // The guest is added to the target detail before being removed from bridator old one. The original
    // Id is saved because dettaglio is reused for the old detail.
    dettaglio.ListaComponenti.Add(componente);
    // The guest's previous detail is found by its old IdPrenotazioniDettaglio, falling back to the
    // first detail, and the guest is then re-owned by the new detail's Id.
    int idwriginale = dettaglio.Id;
    dettaglio = ItemCorrente.ListaDettaglio.FirstOrDefault(x=>x.Id == componente.IdPrenotazioniDettaglio);
    if(dettaglio == null)
     dettaglio = ItemCorrente.ListaDettaglio[0];
    dettaglio.ListaComponenti.Remove(componente);
    componente.IdPrenotazioniDettaglio = idwriginale;
   }

   //Aggiorno la disponibilità della camera appena assegnata
   cameradaassegnare = null;
   // One place is taken from the new room; a room with NumeroOspiti 2 stays at 1, while one at 1
   // drops to 0 and leaves the pool, clearing CameraAssegnata.
   item = ListaCamereAssegnazione.FirstOrDefault(x => x.CodiceHash == componente.CameraArrivo.CodiceHash);
   if (item != null)
   {
    item.NumeroOspiti--;
    
    if (item.NumeroOspiti <= 0)
    {
     Console.WriteLine(item.CodiceRisorsa);
     CameraAssegnata = null;
     
     ListaCamereAssegnazione.Remove(item);
    }
   }
  }

  /// <summary>
  /// Undoes ComponenteCorrente's room: its place goes back to the pool as in
  /// ControlloDettaglioRisorsaAssegnataComponente, re-sorted by CodiceRisorsa when re-added, and
  /// the guest is left without a room and not moved between details.
  /// </summary>
  internal void RicaricaRisorsaAssegnata()
  {
   if (ComponenteCorrente.CameraArrivo != null)
   {
    Prenotazionirisorse item = ListaCamereAssegnazione.FirstOrDefault(x => x.CodiceHash == ComponenteCorrente.CameraArrivo.CodiceHash);
    if (item != null)
    {
     item.NumeroOspiti++;
    }
    else
    {
     item = ComponenteCorrente.CameraArrivo.Clone() as Prenotazionirisorse;
     item.NumeroOspiti = 1;
     ListaCamereAssegnazione.Add(item);
     ListaCamereAssegnazione = new
      ObservableCollection<Prenotazionirisorse>(ListaCamereAssegnazione.OrderBy(o => o.CodiceRisorsa));
    }
   }
   ComponenteCorrente.CameraArrivo = null;
   
  }
 }
}
