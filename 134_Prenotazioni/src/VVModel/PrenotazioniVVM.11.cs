/*
 * Handles the room types of the booking line being edited in ItemCorrente and DettaglioCorrente.
 * It builds the contract types on sale at the line's arrival date and computes per-line and
 * per-booking room and guest totals with a per-night occupancy array for each type. It adds, edits
 * and deletes type entries through TipologiaCorrente, with swAggiornamento set while an entry is
 * open and cleared on save or delete. Manual room assignment saves the open entry, shows a
 * UCPrenotazioniAssegnazioneManuale in FrameDettaglio, proposes guests per room from the remaining
 * totals, and on close moves the assigned rooms into ListaCamere, reducing the type entries they
 * consume.
 */
using Prenotazioni.Model;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        #region "Tipologie"
        /// <summary>
        /// Rebuilds ListaTipologieVendita from the booking's hotel contract: price-list date
        /// period, then its season, then that season's contract types, each enriched with code,
        /// description and kind from the general type list.
        /// </summary>
        internal void CaricaTipologieVendita()
        {
            if (ItemCorrente == null) return;
            // Handlers are detached first and re-attached only at the end, so the selection
            // restore below happens while this class is not subscribed to
            // CambioTipologiaContrattualeEvent.
            if (DettaglioCorrente != null) RimuoviEventi();

            // The booking start is the fallback date when no line is open; a line uses its own
            // arrival date.
            DateTime dataarrivo = ItemCorrente.DataInizio;
            int? idctrhoteltipologieold = 0;
            if (DettaglioCorrente != null)
            {
                dataarrivo = DettaglioCorrente.DataArrivo;
                idctrhoteltipologieold = DettaglioCorrente.IdCtrHotelTipologie;
            }
            // General types of kind "R" are excluded, so contract types pointing at them find no
            // match below.
            System.Collections.ObjectModel.ObservableCollection<Tipologierisorse> listatipologiege = new System.Collections.ObjectModel.ObservableCollection<Tipologierisorse>(provider.GetTipologie().Where(x => x.Tipo != "R"));

            ListaTipologieVendita = new System.Collections.ObjectModel.ObservableCollection<Tipologierisorse>();
            // An empty entry with Id 0 always comes first, even when no contract data is found.
            ListaTipologieVendita.Add(new Tipologierisorse() { Id = 0, Descrizione = "" });

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdCtrHotel) && !Libreria.FunzioniNumeriche.IsNullOrZero(dataarrivo))
            {
                Ctrhotel listino = PrendiListino(ItemCorrente.IdCtrHotel);
                if (listino == null) return;

                // Takes the first period in list order whose start is on or before arrival, so the
                // result depends on how ListaDate is ordered.
                Ctrhoteldate ctrd = listino.ListaDate.FirstOrDefault(x => x.DataInizio <= dataarrivo);
                if (ctrd != null)
                {
                    Ctrhotelstagioni ctrs = CercaStagione(listino, ctrd.IdCtrHotelStagioni);
                    if (ctrs != null)
                    {
                        foreach (Ctrhoteltipologie ctrt in ctrs.ListaTipologie)
                        {
                            Tipologierisorse tipologia = new Tipologierisorse();
                            tipologia.IdCtrHotelTipologie = ctrt.Id;
                            tipologia.Id = ctrt.IdTipologieRisorse;
                            // First requires every contract type's IdTipologieRisorse to exist
                            // among the non-"R" general types; otherwise it throws
                            // InvalidOperationException.
                            tipologia.Codice = listatipologiege.First(x => x.Id == ctrt.IdTipologieRisorse).Codice;
                            tipologia.Descrizione = listatipologiege.First(x => x.Id == ctrt.IdTipologieRisorse).Descrizione;
                            tipologia.Tipo = listatipologiege.First(x => x.Id == ctrt.IdTipologieRisorse).Tipo;
                            ListaTipologieVendita.Add(tipologia);
                        }
                    }
                }
            }
            if (DettaglioCorrente != null)
            {
                // Puts back the contract type the line had before the list was replaced.
                DettaglioCorrente.IdCtrHotelTipologie = idctrhoteltipologieold;
            }
            if (DettaglioCorrente != null) DettaglioCorrente.CambioTipologiaContrattualeEvent += new Prenotazionidettaglio.CambioTipologiaContrattuale(DettaglioCorrente_CambioTipologiaContrattualeEvent);
        }

        /// <summary>
        /// Scans each reference of the price list in order and returns the first season with the
        /// given id, or null when none matches.
        /// </summary>
        private Ctrhotelstagioni CercaStagione(Ctrhotel listino, int idstagione)
        {
            Ctrhotelstagioni ctrh = null;
            foreach (Ctrhotelriferimenti ctrr in listino.ListaRiferimenti)
            {
                ctrh = ctrr.ListaStagioni.FirstOrDefault(x => x.Id == idstagione);
                if (ctrh != null) break;
            }
            return ctrh;
        }


        /// <summary>
        /// Recomputes one line's totals and the booking's totals, and returns a copy of the line's
        /// type entries in which each entry holds a per-night occupancy array; entries created here
        /// for assigned rooms appear only in the returned copy.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Prenotazioni.Model.Prenotazionitipologie> CalcolaTotaliTipologie(Prenotazioni.Model.Prenotazionidettaglio dettaglio)
        {
            IsEnabledStrutturaRicettiva = true;
            dettaglio.TotaleCamere = 0;
            dettaglio.TotaleCamereT = 0;
            dettaglio.TotaleOspiti = 0;
            // A new collection is used so the additions further down do not touch
            // dettaglio.ListaTipologie, although the shared items themselves get CodiceTipologia
            // and CamereOccupate written.
            System.Collections.ObjectModel.ObservableCollection<Prenotazionitipologie> listadati = new System.Collections.ObjectModel.ObservableCollection<Prenotazionitipologie>(dettaglio.ListaTipologie);

            DateTime datainizio = dettaglio.DataArrivo;
            DateTime datafine = dettaglio.DataPartenza;
            foreach (Prenotazionitipologie itemtipologia in listadati)
            {
                // Fills a missing type code from the room type list when the id is found there.
                if (string.IsNullOrEmpty(itemtipologia.CodiceTipologia) && ListaTipologieCamere.FirstOrDefault(x => x.Id == itemtipologia.IdTipologieRisorse) != null) itemtipologia.CodiceTipologia = ListaTipologieCamere.FirstOrDefault(x => x.Id == itemtipologia.IdTipologieRisorse).Codice;
                // Both counters take unassigned quantities; only TotaleCamere also counts assigned
                // rooms below, so the two differ once rooms are assigned.
                dettaglio.TotaleCamere += itemtipologia.Quantita;
                dettaglio.TotaleCamereT += itemtipologia.Quantita;
                if (itemtipologia.NumeroOspiti != null)
                {
                    dettaglio.TotaleOspiti += itemtipologia.NumeroOspiti.Value;
                }
                // The array covers the longer of the booking and the line duration, counted in
                // nights from the line's arrival.
                int durata = ItemCorrente.Durata;
                if (dettaglio.Durata > durata) durata = dettaglio.Durata;
                itemtipologia.CamereOccupate = new int[durata];
                // Nights run from arrival up to but excluding departure, so with arrival on the
                // 10th, departure on the 13th and Quantita 2, slots 0, 1 and 2 each get 2.
                for (DateTime dt = datainizio; dt < datafine; dt = dt.AddDays(1))
                {
                    int gg = dt.Subtract(dettaglio.DataArrivo).Days;
                    itemtipologia.CamereOccupate[gg] += itemtipologia.Quantita;
                }
            }
            foreach (Prenotazionirisorse item in dettaglio.ListaCamere)
            {
                // An assigned room adds to the line totals only when it starts at the line's
                // arrival or has no start date set.
                if (item.DataInizio == null || (item.DataInizio == DateTime.MinValue) || (item.DataInizio == dettaglio.DataArrivo))
                {
                    dettaglio.TotaleCamere += 1;
                    dettaglio.TotaleOspiti += item.NumeroOspiti;
                }
                // Every assigned room must exist in ListaCamere; First throws otherwise.
                Risorse risorsa = ListaCamere.First(x => x.Id == item.IdRisorsa);
                // Rooms are grouped under the entry with the same room type; if none exists, an
                // empty entry with a zeroed array is added to the returned copy.
                Prenotazionitipologie itemtipologia = listadati.FirstOrDefault(x => x.IdTipologieRisorse == risorsa.IdTipologieRisorse);
                if (itemtipologia == null)
                {
                    itemtipologia = new Prenotazionitipologie();
                    itemtipologia.IdTipologieRisorse = risorsa.IdTipologieRisorse;
                    if (ListaTipologieCamere.FirstOrDefault(x => x.Id == risorsa.IdTipologieRisorse) != null) itemtipologia.CodiceTipologia = ListaTipologieCamere.FirstOrDefault(x => x.Id == risorsa.IdTipologieRisorse).Codice;
                    int durata = ItemCorrente.Durata;
                    if (dettaglio.Durata > durata) durata = dettaglio.Durata;
                    itemtipologia.CamereOccupate = new int[durata];
                    listadati.Add(itemtipologia);
                }
                // A room with no dates occupies from arrival through the night before departure,
                // and its end date is included in the loop.
                if (item.DataInizio == null) datainizio = dettaglio.DataArrivo; else datainizio = item.DataInizio.Value;
                if (item.DataFine == null) datafine = dettaglio.DataPartenza.AddDays(-1); else datafine = item.DataFine.Value;
                for (DateTime dt = datainizio; dt <= datafine; dt = dt.AddDays(1))
                {
                    int gg = dt.Subtract(dettaglio.DataArrivo).Days;
                    // Nights beyond the array length are skipped.
                    if (gg < itemtipologia.CamereOccupate.Length) itemtipologia.CamereOccupate[gg] += 1;
                }
            }
            ItemCorrente.TotaleCamere = 0;
            ItemCorrente.TotaleOspiti = 0;
            if (DettaglioCorrente != null)
            {
                // The current line is summed from DettaglioCorrente rather than bridator copy in
                // ListaDettaglio, matched by CodiceHash, so unsaved edits are included in the
                // booking totals.
                ItemCorrente.TotaleCamereT = ItemCorrente.ListaDettaglio.Where(x => x.CodiceHash != DettaglioCorrente.CodiceHash).Sum(x => x.TotaleCamereT) + DettaglioCorrente.TotaleCamereT;
                ItemCorrente.TotaleCamere = ItemCorrente.ListaDettaglio.Where(x => x.CodiceHash != DettaglioCorrente.CodiceHash).Sum(x => x.TotaleCamere) + DettaglioCorrente.TotaleCamere;
                ItemCorrente.TotaleOspiti = ItemCorrente.ListaDettaglio.Where(x => x.CodiceHash != DettaglioCorrente.CodiceHash).Sum(x => x.TotaleOspiti) + DettaglioCorrente.TotaleOspiti;

            }
            else
            {
                ItemCorrente.TotaleCamereT = ItemCorrente.ListaDettaglio.Sum(x => x.TotaleCamereT);
                ItemCorrente.TotaleCamere = ItemCorrente.ListaDettaglio.Sum(x => x.TotaleCamere);
                ItemCorrente.TotaleOspiti = ItemCorrente.ListaDettaglio.Sum(x => x.TotaleOspiti);
            }
            // Unequal totals, for example 2 rooms by type plus 1 assigned at arrival (3 against
            // 2), disable the accommodation choice.
            if (ItemCorrente.TotaleCamere != ItemCorrente.TotaleCamereT) IsEnabledStrutturaRicettiva = false;
            // Counts, across every line in ListaDettaglio, the components whose swPresente is set.
            ItemCorrente.TotaleOspitiArrivati = ItemCorrente.ListaDettaglio.Select(x => x.ListaComponenti.Where(y => y.swPresente != null).Count()).Sum();
            return listadati;
        }

        /// <summary>
        /// Prepares a new type entry with quantity 1, preselecting the room type that shares bridator
        /// code with the line's contract type when one is set.
        /// </summary>
        internal void AggiungiTipologia()
        {
            TipologiaCorrente = new Prenotazionitipologie();
            // Defaults to the first room type when the list is not empty.
            if (ListaTipologieCamere.Count() != 0) TipologiaCorrente.IdTipologieRisorse = ListaTipologieCamere[0].Id;

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DettaglioCorrente.IdCtrHotelTipologie))
            {
                Tipologierisorse tipol = ListaTipologieVendita.FirstOrDefault(x => x.IdCtrHotelTipologie == DettaglioCorrente.IdCtrHotelTipologie);
                if (ListaTipologieCamere.FirstOrDefault(x => x.Codice == tipol.Codice) != null) TipologiaCorrente.IdTipologieRisorse = ListaTipologieCamere.FirstOrDefault(x => x.Codice == tipol.Codice).Id;
            }

            TipologiaCorrente.Quantita = 1;
            // Marks an entry as open; AggiornaTipologia, CancellaTipologia and AssegnazioneManuale
            // clear it.
            swAggiornamento = true;
        }

        /// <summary>
        /// Edits the list item in place, so field changes reach DettaglioCorrente.ListaTipologie
        /// without re-adding it.
        /// </summary>
        internal void ModificaTipologia(Prenotazioni.Model.Prenotazionitipologie prenotazionitipologie)
        {
            if (prenotazionitipologie == null) return;
            TipologiaCorrente = prenotazionitipologie;
            // Refreshes the code from the room type list for a non-zero type id.
            if (TipologiaCorrente.IdTipologieRisorse != 0) TipologiaCorrente.CodiceTipologia = ListaTipologieCamere.FirstOrDefault(x => x.Id == TipologiaCorrente.IdTipologieRisorse).Codice;
            swAggiornamento = true;
        }

        internal void AggiornaTipologia()
        {
            AggiornaTipologia(true);
        }

        /// <summary>
        /// Validates and stores the open entry; swazzera false keeps TipologiaCorrente for callers
        /// that still need it.
        /// </summary>
        internal void AggiornaTipologia(bool swazzera)
        {
            if (TipologiaCorrente.Quantita == 0)
            {
                System.Windows.MessageBox.Show("Quantità errata", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                return;
            }

            // Each room needs at least one guest: Quantita 3 with 2 guests is rejected, as are
            // null or zero guests.
            if (TipologiaCorrente.NumeroOspiti == null || TipologiaCorrente.NumeroOspiti == 0 || TipologiaCorrente.NumeroOspiti < TipologiaCorrente.Quantita)
            {
                System.Windows.MessageBox.Show("Numero ospiti errato", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                return;
            }

            // New entries from AggiungiTipologia are appended; entries opened by ModificaTipologia
            // are already in the list and are not added twice.
            if (DettaglioCorrente.ListaTipologie.IndexOf(TipologiaCorrente) < 0) DettaglioCorrente.ListaTipologie.Add(TipologiaCorrente);
            Tipologierisorse tipologia = ListaTipologieCamere.FirstOrDefault(x => x.Id == TipologiaCorrente.IdTipologieRisorse);
            // The line description and booking colour are filled from the room type only when
            // still empty.
            if (string.IsNullOrEmpty(DettaglioCorrente.Descrizione)) DettaglioCorrente.Descrizione = tipologia.Descrizione;
            if (string.IsNullOrEmpty(ItemCorrente.Colore) && !string.IsNullOrEmpty(tipologia.Colore)) ItemCorrente.Colore = tipologia.Colore;

            if (swazzera) TipologiaCorrente = null;
            swAggiornamento = false;
            ItemCorrente.swModificato = true;
            CalcolaTotaliTipologie(DettaglioCorrente);
            // Charge details are opened again only when the line has no charge whose service type
            // is "A".
            if (DettaglioCorrente.ListaAddebiti.FirstOrDefault(x => x.Servizio.htlTipoServizio == "A") == null) RichiamoDettaglioAddebiti();
        }

        internal void CancellaTipologia()
        {
            // Deletes the first entry with the same room type id as the open one, matched by id
            // rather than by reference.
            Prenotazionitipologie itemdel = DettaglioCorrente.ListaTipologie.FirstOrDefault(x => x.IdTipologieRisorse == TipologiaCorrente.IdTipologieRisorse);
            if (itemdel != null) DettaglioCorrente.ListaTipologie.Remove(itemdel);
            TipologiaCorrente = null;
            swAggiornamento = false;
            ItemCorrente.swModificato = true;
            CalcolaTotaliTipologie(DettaglioCorrente);
        }

        /// <summary>
        /// Opens manual room assignment for the open entry, or for every entry of the line when the
        /// user agrees.
        /// </summary>
        internal void AssegnazioneManuale()
        {
            // Saves the open entry but keeps it, since the quantities below are read from it.
            AggiornaTipologia(false);

            // AggiornaTipologia returns after its error message without signalling, so empty
            // quantity or guests are checked again here.
            if (TipologiaCorrente.Quantita == 0 || TipologiaCorrente.NumeroOspiti == null || TipologiaCorrente.NumeroOspiti == 0) return;

            System.Windows.MessageBoxResult result = System.Windows.MessageBoxResult.No;
            // The question is asked only when the line has more than one type; with one type
            // result stays No and only the open entry is assigned.
            if (DettaglioCorrente.ListaTipologie.Count() > 1) result = System.Windows.MessageBox.Show("Tutte le tipologie di questo dettaglio?", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNoCancel, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.Yes);
            if (result == System.Windows.MessageBoxResult.Cancel) return;

            AssegnazioneQuantita = TipologiaCorrente.Quantita;
            AssegnazioneOspiti = Libreria.FunzioniNumeriche.ToInt(TipologiaCorrente.NumeroOspiti);
            AssegnazioneQuantitaAssegnata = 0;
            AssegnazioneOspitiAssegnati = 0;
            swAssegnazioneTutte = false;
            // Yes sums every entry: entries of 2 rooms/4 guests and 1 room/3 guests give 3 rooms
            // and 7 guests to assign.
            if (result == System.Windows.MessageBoxResult.Yes)
            {
                swAssegnazioneTutte = true;
                AssegnazioneQuantita = 0;
                AssegnazioneOspiti = 0;
                foreach (Prenotazionitipologie itemtipologia in DettaglioCorrente.ListaTipologie)
                {
                    AssegnazioneQuantita += itemtipologia.Quantita;
                    AssegnazioneOspiti += Libreria.FunzioniNumeriche.ToInt(itemtipologia.NumeroOspiti);
                }
            }

            ListaAssegnazione = new System.Collections.ObjectModel.ObservableCollection<Prenotazionirisorse>();
            ucassegnazione = new UCPrenotazioniAssegnazioneManuale(this);
            FrameDettaglio.Children.Clear();
            FrameDettaglio.Children.Add(ucassegnazione);
            swAggiornamento = false;
            swUCPrenotazioniAssegnazioneManuale = true;
            // With no rooms assigned yet, the first assignment row is started at once.
            if (DettaglioCorrente.ListaCamere.Count() == 0) AggiungiAssegnazioneManuale();
        }

        /// <summary>
        /// Starts a new room row unless every room to assign has been assigned.
        /// </summary>
        internal void AggiungiAssegnazioneManuale()
        {
            if (AssegnazioneQuantitaAssegnata >= AssegnazioneQuantita) return;
            RisorsaCorrente = new Prenotazionirisorse();
            // Proposes remaining guests over remaining rooms with decimal Math.Round, which rounds
            // halves to even: 7 guests in 3 rooms gives 2; with 2 guests and 1 room already
            // assigned, 5/2 = 2.5 gives 2; then 3/1 gives 3.
            RisorsaCorrente.NumeroOspiti = (int)Math.Round(((decimal)AssegnazioneOspiti - AssegnazioneOspitiAssegnati) / ((decimal)AssegnazioneQuantita - AssegnazioneQuantitaAssegnata), 0);
            // Housekeeping preparation data is copied from the open entry only when it has a
            // preparation id.
            if (TipologiaCorrente.IdPreparazioneCamera != null)
            {
                RisorsaCorrente.IdPreparazioneCamera = TipologiaCorrente.IdPreparazioneCamera;
                RisorsaCorrente.NoteGovernante = TipologiaCorrente.NoteGovernante;
                RisorsaCorrente.DataNoteGovernante = TipologiaCorrente.DataNoteGovernante;
            }
            swAggiornamento = true;
            ucassegnazione.txtCamera.Focus();
        }

        internal void EsciPageAssegnazioneManuale()
        {
            // When all rooms are assigned but the guest counts differ, the user must confirm; the
            // default No keeps the page open.
            if (AssegnazioneQuantita == AssegnazioneQuantitaAssegnata && AssegnazioneOspiti != AssegnazioneOspitiAssegnati)
            {
                if (System.Windows.MessageBox.Show("Confermi il numero di ospiti diverso?", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No) return;
            }
            ChiudiPageAssegnazioneManuale();
            RichiamoDettaglioTipologie();
        }

        /// <summary>
        /// Moves assigned rooms onto the line, lowering quantity and guests of the type they came
        /// from and removing a type once bridator quantity reaches zero.
        /// </summary>
        internal void ChiudiPageAssegnazioneManuale()
        {
            // In single-type mode every assigned room reduces the open entry by one room and by
            // that room's guests.
            if (!swAssegnazioneTutte)
            {
                foreach (Prenotazionirisorse item in ListaAssegnazione)
                {
                    TipologiaCorrente.Quantita -= 1;
                    TipologiaCorrente.NumeroOspiti -= item.NumeroOspiti;
                    DettaglioCorrente.ListaCamere.Add(item);
                }
                // An exhausted entry is removed; otherwise AggiornaTipologia validates it again,
                // clears TipologiaCorrente and recomputes totals.
                if (TipologiaCorrente.Quantita <= 0)
                {
                    Prenotazionitipologie itemdel = DettaglioCorrente.ListaTipologie.FirstOrDefault(x => x.IdTipologieRisorse == TipologiaCorrente.IdTipologieRisorse);
                    if (itemdel != null) DettaglioCorrente.ListaTipologie.Remove(itemdel);
                }
                else
                {
                    AggiornaTipologia();
                }
            }
            else
            {
                // In all-types mode each room is taken from the first remaining entry in list
                // order, not by the room's own type: entries A(2) and B(1) with 3 rooms reduce A,
                // remove A, then remove B.
                foreach (Prenotazionirisorse item in ListaAssegnazione)
                {
                    TipologiaCorrente = DettaglioCorrente.ListaTipologie.FirstOrDefault();
                    TipologiaCorrente.Quantita -= 1;
                    TipologiaCorrente.NumeroOspiti -= item.NumeroOspiti;
                    DettaglioCorrente.ListaCamere.Add(item);
                    if (TipologiaCorrente.Quantita <= 0)
                    {
                        Prenotazionitipologie itemdel = DettaglioCorrente.ListaTipologie.FirstOrDefault(x => x.IdTipologieRisorse == TipologiaCorrente.IdTipologieRisorse);
                        if (itemdel != null) DettaglioCorrente.ListaTipologie.Remove(itemdel);
                    }
                    else
                    {
                        AggiornaTipologia();
                    }
                }
            }
            // Marks the assignment page as closed.
            swUCPrenotazioniAssegnazioneManuale = false;
        }
        #endregion
    }
}
