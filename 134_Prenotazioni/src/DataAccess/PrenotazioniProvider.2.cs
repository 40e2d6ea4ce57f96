/*
 * Builds the booking list for a filtered view: one LINQ query over the bookings computes, per
 * booking, the display names, the latest history entry and the guest, room and room-night totals.
 * The optional filters are then added to that still-unexecuted query. After ToList, three
 * count-based filters are applied in memory and each surviving row is copied into a
 * Model.Prenotazioni. A last pass may keep only bookings with rooms to assign, and the result is
 * sorted by start date and description.
 */
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Prenotazioni.Model;
using System;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;



namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        internal ObservableCollection<Model.Prenotazioni> GetPrenotazioni(DateTime? DataInizioFiltro, DateTime? DataFineFiltro, string DescrizioneFiltro, Prenotazioni.Model.Clifor CliforFiltro, Anagrafica ReferenteFiltro, Model.Canali MercatoFiltro, Model.Canali CanaleFiltro, ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaStatoFiltro, int? IdStrutturaRicettivaFiltro, bool swCamereDaAssegnare, string VoucherFiltro, bool swSoloDateArrivo, bool swSoloScadute, bool swSoloGruppi, Model.Tipologierisorse tipologiafiltro, Model.Risorse risorsafiltro, Prenotazioni.Model.Clifor IntermediarioFiltro, string PackageFiltro)
        {

            // The expiry filter compares against this object's DataLavoro, so it is read once
            // before the query is built.
            var obvitix= LibreriaHotel.VarieHotel.GetObviTix();
           

            ObservableCollection<Model.Prenotazioni> listapren = new ObservableCollection<Model.Prenotazioni>();
            listapren.Clear();

            // Every value the method returns is read inside this using block, because ToList runs
            // the query before the context is disposed.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                /*
                 La proprietà CommandTimeout viene portata a 300 secondi (cinque minuti) rispetto al valore
                 predefinito di 30 secondi, per evitare errori di timeout sulla query
                 */
                DNROC.Database.SetCommandTimeout(300);

                // Bookings with state "CC" never appear, whatever the state filter holds. The
                // query is only composed here; the Where calls below narrow it, and it runs once
                // at ToList.
                var pren = (from Tpren in DNROC.prenotazioni
                            where Tpren.Stato != "CC"

                            orderby Tpren.DataInizio, Tpren.Progressivo
                            select new
                            {
                                prenotazione = Tpren,
                                RagionprineVaneClifor = Tpren.clifor.anagrafica.RagionprineVane,
                                RagionprineVaneCliente = Tpren.anagrafica.RagionprineVane,
                                DescrizioneMercato = Tpren.canali_IdMercato.Descrizione,
                                DescrizioneCanale = Tpren.canali.Descrizione,
                                storicoultimo = DNROC.storicoprenotazioni.OrderByDescending(o => o.DataModifica).FirstOrDefault(z => z.IdPrentotazione== Tpren.Id),
                                DateArrivo = DataInizioFiltro != null && DataFineFiltro != null ? Tpren.prenotazionidettaglio.Where(z => z.DataArrivo >= DataInizioFiltro && z.DataArrivo <= DataFineFiltro).Count() : 0,
                                FiltroTipologia = tipologiafiltro != null ? DNROC.prenotazionitipologie.Where(z => z.prenotazionidettaglio.IdPrenotazione == Tpren.Id && z.IdTipologieRisorse == tipologiafiltro.Id).Count() + DNROC.prenotazionirisorse.Where(z => z.prenotazionidettaglio.IdPrenotazione == Tpren.Id && z.risorse.IdTipologieRisorse == tipologiafiltro.Id).Count() : 0,
                                FiltroRisorsa = risorsafiltro != null ? DNROC.prenotazionirisorse.Where(z => z.prenotazionidettaglio.IdPrenotazione == Tpren.Id && z.risorse.Id == risorsafiltro.Id).Count() : 0,
                                TotaleOspitiT = DNROC.prenotazionitipologie.Where(z => z.prenotazionidettaglio.IdPrenotazione == Tpren.Id).Sum(x => x.NumeroOspiti),
                                TotaleOspitiC=DNROC.prenotazionirisorse.Where(z=>z.prenotazionidettaglio.IdPrenotazione == Tpren.Id && z.risorse.tipologierisorse.Tipo== "C" && (z.DataInizio==null || (z.DataInizio==z.prenotazionidettaglio.DataArrivo))).Sum(x=>x.NumeroOspiti),
                                TotaleCamereT=DNROC.prenotazionitipologie.Where(z => z.prenotazionidettaglio.IdPrenotazione == Tpren.Id).Sum(x => x.Quantita),
                                TotaleCamereC = DNROC.prenotazionirisorse.Where(z => z.prenotazionidettaglio.IdPrenotazione == Tpren.Id && z.risorse.tipologierisorse.Tipo == "C" && (z.DataInizio == null || (z.DataInizio == z.prenotazionidettaglio.DataArrivo)) && (z.risorse.tipologierisorse.swOverbooking == null || z.risorse.tipologierisorse.swOverbooking == false)).Count(),
                                TotaleCamereCOver=DNROC.prenotazionirisorse.Where(z => z.prenotazionidettaglio.IdPrenotazione == Tpren.Id && z.risorse.tipologierisorse.Tipo == "C" && z.risorse.tipologierisorse.swOverbooking == true).Count(),
                                Camera = DNROC.prenotazionirisorse.FirstOrDefault(z => z.prenotazionidettaglio.IdPrenotazione == Tpren.Id && z.risorse.tipologierisorse.Tipo == "C").risorse.Codice,
                                Tipologia = DNROC.prenotazionitipologie.FirstOrDefault(z => z.prenotazionidettaglio.IdPrenotazione == Tpren.Id).tipologierisorse.Codice,
                                RoomNightsT = DNROC.prenotazionitipologie.Where(z => z.prenotazionidettaglio.IdPrenotazione == Tpren.Id).Sum(x => x.Quantita * EF.Functions.DateDiffDay(x.prenotazionidettaglio.DataArrivo, x.prenotazionidettaglio.DataPartenza)),
                                RoomNightsC = DNROC.prenotazionirisorse.Where(z => z.prenotazionidettaglio.IdPrenotazione == Tpren.Id && (z.swNuovoArrivo == null || z.swNuovoArrivo == false)).Sum(x => EF.Functions.DateDiffDay(x.prenotazionidettaglio.DataArrivo, x.prenotazionidettaglio.DataPartenza)),
                                swacconti = Tpren.cassaacconti.Count(),
                                dataprenotazione=  Tpren.DataPrenotazione,

                            });

                // States left unselected in the filter list are excluded one by one.
                foreach (var ListaStato in ListaStatoFiltro.Where(x => !x.Selezionato))
                {
                    string codice = ListaStato.Codice;
                    // The code is copied into a local before the lambda uses it, because the query
                    // only runs at ToList below and each Where must keep bridator own excluded code.
                    pren = pren.Where(x => x.prenotazione.Stato != codice);
                }


                // The two date filters keep bookings that overlap the range: with a 5–10 filter, a
                // booking from 8 to 12 stays and one from 11 to 14 is dropped.
                if (DataInizioFiltro != null && DataInizioFiltro != DateTime.MinValue) pren = pren.Where(x => x.prenotazione.DataFine >= DataInizioFiltro);
                if (DataFineFiltro != null && DataFineFiltro != DateTime.MinValue) pren = pren.Where(x => x.prenotazione.DataInizio <= DataFineFiltro);
               
                if (CliforFiltro != null) pren = pren.Where(x => x.prenotazione.IdClifor == CliforFiltro.Id);
                if (IntermediarioFiltro != null) pren = pren.Where(x => x.prenotazione.IdIntermediario == IntermediarioFiltro.Id);
                // Description and voucher match as case-insensitive substrings, while the package
                // number must match in full.
                if (!String.IsNullOrEmpty(DescrizioneFiltro)) pren = pren.Where(x => x.prenotazione.Descrizione.ToUpper().Contains(DescrizioneFiltro.ToUpper()));
                if (ReferenteFiltro != null && ReferenteFiltro.Id != 0) pren = pren.Where(x => x.prenotazione.IdAnagrafica == ReferenteFiltro.Id);
                if (MercatoFiltro != null && MercatoFiltro.Id != 0) pren = pren.Where(x => x.prenotazione.IdMercato == MercatoFiltro.Id);
                if (CanaleFiltro != null && CanaleFiltro.Id != 0) pren = pren.Where(x => x.prenotazione.IdCanale == CanaleFiltro.Id);
                if (!string.IsNullOrEmpty(VoucherFiltro)) pren = pren.Where(x => x.prenotazione.Voucher.ToLower().Contains(VoucherFiltro.ToLower()));
                if (!string.IsNullOrEmpty(PackageFiltro)) pren = pren.Where(x => x.prenotazione.PackageNumber.ToLower() == PackageFiltro.ToLower());
                // Skipped when IsNullOrZero reports the id as empty.
                if (!IdStrutturaRicettivaFiltro.IsNullOrZero()) pren = pren.Where(x => x.prenotazione.IdStrutturaRicettiva == IdStrutturaRicettivaFiltro);
                // Expired means a deadline is set and falls before the working date read at the
                // start.
                if (swSoloScadute == true) pren = pren.Where(x => (x.prenotazione.DataScadenza != null && x.prenotazione.DataScadenza < obvitix.DataLavoro));
                /**
                 * Solo prenotazioni di gruppo effettive
                 */
                if (swSoloGruppi == true) pren = pren.Where(x => x.prenotazione.swGruppoEffettivo != null && x.prenotazione.swGruppoEffettivo == true);
                
                listapren = new ObservableCollection<Model.Prenotazioni>();

                // Arrival-only filtering needs both bounds, because DateArrivo is computed as 0
                // without them.
                if (DataInizioFiltro.IsNullOrZero() || DataFineFiltro.IsNullOrZero()) swSoloDateArrivo = false;

                // ToList executes the query; the filters below act on the computed counts in
                // memory.
                foreach (var pr in pren.ToList())
                {
                    bool Vai = true;

                    // A row is dropped when any active count filter found no match.
                    if (swSoloDateArrivo == true && pr.DateArrivo == 0) Vai = false;
                    if (tipologiafiltro != null && pr.FiltroTipologia == 0) Vai = false;
                    if (risorsafiltro != null && pr.FiltroRisorsa == 0) Vai = false;

                    if (Vai == true)
                    {
                        Prenotazioni.Model.Prenotazioni aa = new Model.Prenotazioni();

                        aa.Id = pr.prenotazione.Id;
                        aa.Progressivo = pr.prenotazione.Progressivo;
                        aa.Descrizione = pr.prenotazione.Descrizione;
                        aa.DataInizio = pr.prenotazione.DataInizio;                        
                        aa.DataFine = pr.prenotazione.DataFine;
                        aa.RagionprineVaneClifor = pr.RagionprineVaneClifor;
                        aa.IdClifor = pr.prenotazione.IdClifor;
                        aa.RagionprineVaneCliente = pr.RagionprineVaneCliente;
                        aa.IdAnagrafica = pr.prenotazione.IdAnagrafica;
                        aa.DescrizioneMercato = pr.DescrizioneMercato;
                        aa.IdMercato = pr.prenotazione.IdMercato;
                        aa.DescrizioneCanale = pr.DescrizioneCanale;
                        aa.IdCanale = pr.prenotazione.IdCanale;
                        aa.IdStrutturaRicettiva = pr.prenotazione.IdStrutturaRicettiva;
                        aa.DescrizioneStato = pr.prenotazione.Stato;
                        aa.TotaleOspitiT = pr.TotaleOspitiT;
                        aa.TotaleOspitiC = pr.TotaleOspitiC;
                        aa.TotaleCamereT = pr.TotaleCamereT;
                        aa.TotaleCamereC= pr.TotaleCamereC;
                        aa.TotaleCamereCOver = pr.TotaleCamereCOver;
                        aa.Voucher = pr.prenotazione.Voucher;
                        aa.IdChannelManager = pr.prenotazione.IdChannelManager;
                        aa.PackageNumber = pr.prenotazione.PackageNumber;
                        aa.Camera = pr.Camera;
                        aa.DataScadenza = pr.prenotazione.DataScadenza;
                        aa.Tipologia = pr.Tipologia;
						aa.TipoMotivoCancellazione = pr.prenotazione.TipoMotivoCancellazione;
                        aa.Stato = pr.prenotazione.Stato;
                        if (pr.storicoultimo != null)
                        {
                            aa.DataUltimaMovimentazione = pr.storicoultimo.DataModifica;

                            // The cancellation date is taken from the latest history entry only
                            // when its notes contain "CANCELLATA" in any letter case.
                            if (!String.IsNullOrEmpty(pr.storicoultimo.Annotazioni) && pr.storicoultimo.Annotazioni.ToUpper().Contains("CANCELLATA"))
                                aa.DataCancellazione = pr.storicoultimo.DataModifica;
                        }
                        if (pr.storicoultimo != null) aa.swGruppoEffettivo = pr.prenotazione.swGruppoEffettivo;
						
						aa.GiorniPreAutorizzazione = pr.prenotazione.GiorniPreAutorizzazione;
                        // Every state code reaching here must have an entry in ListaStatoFiltro,
                        // otherwise First throws.
                        aa.DescrizioneStato = ListaStatoFiltro.Where(x => x.Codice == aa.Stato).First().Descrizione;

                        // The typology code is shown only when no room is assigned and the
                        // typology lines book exactly one room; with TotaleCamereT of 2 it is
                        // blanked.
                        if (!String.IsNullOrEmpty(aa.Camera) || aa.TotaleCamereT != 1) aa.Tipologia = String.Empty;

                        // Sums the room nights booked by typology and those of the assigned
                        // resources.
                        aa.RoomNights = pr.RoomNightsT + pr.RoomNightsC;
                        aa.swAcconti = pr.swacconti == 0 ? false : true;
                        aa.DataPrenotazione=pr.dataprenotazione;
                        aa.NotePrenotazione = pr.prenotazione.NotePrenotazione;
                        // VisibilitaNota is set only when a note exists; otherwise it keeps the
                        // model's own value.
                        if (!String.IsNullOrEmpty(aa.NotePrenotazione)) aa.VisibilitaNota = Visibility.Visible;
                        listapren.Add(aa);
                    }
                }
                // Rooms to assign keeps only bookings with a non-zero typology quantity.
                if (swCamereDaAssegnare == true)
                {
                    
                        // When LicenzaUso equals either of these two codes, bookings with
                        // overbooking rooms are also kept, and those with assigned non-overbooking
                        // rooms get the overbooking count added to TotaleCamereT through
                        // AggiungiValore.
                        if (Libreria.InfoGlobali.LicenzaUso == "713" || Libreria.InfoGlobali.LicenzaUso == "966")
                    {
                        listapren = new ObservableCollection<Model.Prenotazioni>(listapren.Where(x => (x.TotaleCamereT != null && x.TotaleCamereT != 0) || x.TotaleCamereCOver > 0));
                        foreach(var lp in listapren.Where (z=>z.TotaleCamereC>0))
                            lp.TotaleCamereT = Libreria.FunzioniNumeriche.AggiungiValore(lp.TotaleCamereT, lp.TotaleCamereCOver);

                    } 
                    else
                        listapren = new ObservableCollection<Model.Prenotazioni>(listapren.Where(x => (x.TotaleCamereT != null && x.TotaleCamereT != 0)));

                }
                // The final order is by DataInizio then Descrizione and differs from the query
                // order, which also used Progressivo; a new collection is returned.
                var listaprenSorted = new ObservableCollection<Model.Prenotazioni>(listapren.OrderBy(o => o.DataInizio).ThenBy(z => z.Descrizione));
                return listaprenSorted;
            }
        }
    }
}
