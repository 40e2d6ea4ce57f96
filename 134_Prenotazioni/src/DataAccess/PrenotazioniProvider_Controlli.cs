using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using Prenotazioni.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        #region Addebiti in casa

        /// <summary>
        /// Writes one charge line of a stay whose guests are in house, and rebuilds, for each guest
        /// present, the house-account charges it gives (uncashed ones only).
        /// </summary>
        internal void AggiornaAddebitiCasa(Prenotazionidettaglio dettaglio, Prenotazioniaddebiti addebito)
        {
            List<KeyValuePair<int, int>> ospiti;
            using (var DNROC = new LibreriaDBContext())
            {
                Libreria.Model.prenotazioniaddebiti pa;
                if (addebito.Id == 0)
                {
                    pa = new Libreria.Model.prenotazioniaddebiti();
                    DNROC.prenotazioniaddebiti.Add(pa);
                }
                else
                    pa = DNROC.prenotazioniaddebiti.First(x => x.Id == addebito.Id);
                GestioneDB.CopiaProprieta(addebito, pa);
                pa.IdPrenotazioniDettaglio = dettaglio.Id;
                GestioneDB.Salvadati(DNROC);
                addebito.Id = pa.Id;
                ospiti = OspitiPresenti(DNROC, dettaglio.Id);
            }
            foreach (var ospite in ospiti)
                AggiornaAddebitiOspite(dettaglio.Id, ospite.Key, ospite.Value, addebito.Id);
        }

        /// <summary>
        /// Recomputes the discounts of the uncashed house-account charges of the stay's guests in
        /// house, from the stay's discount lines, each charge starting again from its line's value.
        /// </summary>
        internal void AggiornaScontoAddebiti(Prenotazionidettaglio dettaglio)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var clifor = DNROC.prenotazionidettaglio.Where(x => x.Id == dettaglio.Id).Select(x => x.prenotazioni.clifor).FirstOrDefault();
                bool swarrotondasconto = clifor != null && clifor.htlswArrotondaSconto == true;
                foreach (var ospite in OspitiPresenti(DNROC, dettaglio.Id))
                {
                    var addebiti = DNROC.addebiti.Include(x => x.prenotazioniaddebiti).Include(x => x.articoli).ThenInclude(x => x.gruppimerce)
                        .Where(x => x.IdPrenotazioniComponenti == ospite.Key && x.IdCassa == null && x.prenotazioniaddebiti.IdPrenotazioniDettaglio == dettaglio.Id)
                        .ToList();
                    foreach (var addebito in addebiti.Where(x => x.swOmaggio != true))
                    {
                        addebito.Valore = addebito.prenotazioniaddebiti.Valore;
                        bool swgmfood = addebito.articoli?.gruppimerce?.swFood == true;
                        CalcolaSconti(dettaglio.ListaSconti, ospite.Value, addebito, swarrotondasconto, swgmfood);
                    }
                }
                GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// The guests of the stay marked present, each with its number in its room (1, 2, ... in
        /// the order the guests were entered), which decides the per-guest charges.
        /// </summary>
        private List<KeyValuePair<int, int>> OspitiPresenti(LibreriaDBContext DNROC, int iddettaglio)
        {
            var componenti = DNROC.prenotazionicomponenti.Where(x => x.IdPrenotazioniDettaglio == iddettaglio).OrderBy(x => x.Id)
                .Select(x => new { x.Id, x.swPresente, Camera = x.prenotazionicomponentirisorse.OrderBy(z => z.Id).Select(z => z.IdPrenotazioniRisorse).FirstOrDefault() })
                .ToList();
            var ospiti = new List<KeyValuePair<int, int>>();
            foreach (var camera in componenti.GroupBy(x => x.Camera))
            {
                int numero = 0;
                foreach (var componente in camera)
                {
                    numero++;
                    if (componente.swPresente == true) ospiti.Add(new KeyValuePair<int, int>(componente.Id, numero));
                }
            }
            return ospiti;
        }

        #endregion

        #region Disponibilita

        /// <summary>
        /// The rooms of a type left free in every night from dal to the night before al: the
        /// fewest free on any of those nights.
        /// </summary>
        internal int CalcolaDisponibilitaPreventivi(DateTime dal, DateTime al, int idstrutturaricettiva, int idtipologia)
        {
            using (var DNROC = new LibreriaDBContext())
                return CamereLibere(DNROC, dal, al, idstrutturaricettiva, idtipologia).Min();
        }

        /// <summary>
        /// False when, in some night of the period, the free rooms of the type fall below its alert
        /// threshold (AlertDisponibilita).
        /// </summary>
        internal bool ControlloDisponibilitaMinima(DateTime dal, DateTime al, int? idstrutturaricettiva, int idtipologia)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                int soglia = DNROC.tipologierisorse.Where(x => x.Id == idtipologia).Select(x => x.AlertDisponibilita).FirstOrDefault() ?? 0;
                return CamereLibere(DNROC, dal, al, idstrutturaricettiva, idtipologia).Min() >= soglia;
            }
        }

        private int[] CamereLibere(LibreriaDBContext DNROC, DateTime dal, DateTime al, int? idstruttura, int idtipologia)
        {
            dal = dal.Date;
            al = al.Date;
            var camere = DNROC.risorse.Where(x => x.IdTipologieRisorse == idtipologia && (idstruttura == null || x.IdStrutturaRicettiva == idstruttura))
                .Select(x => new { x.DataInizio, x.DataFine }).ToList()
                .Select(x => (x.DataInizio, x.DataFine));
            var chiusure = DNROC.strutturericettivechiusure.Where(x => (idstruttura == null || x.IdStrutturaRicettiva == idstruttura) && x.DataInizio < al && x.DataFine >= dal)
                .Select(x => new { x.DataInizio, x.DataFine }).ToList()
                .Select(x => (x.DataInizio, x.DataFine));
            // A room row without dates holds the room from the arrival to the night before the
            // departure; a room type asked for without rooms holds its quantity for the stay.
            var assegnate = DNROC.prenotazionirisorse
                .Where(x => x.risorse.IdTipologieRisorse == idtipologia && (idstruttura == null || x.risorse.IdStrutturaRicettiva == idstruttura)
                            && x.prenotazionidettaglio.prenotazioni.Stato != "CA"
                            && (x.DataInizio ?? x.prenotazionidettaglio.DataArrivo) < al
                            && (x.DataFine ?? x.prenotazionidettaglio.DataPartenza) >= dal)
                .Select(x => new { x.DataInizio, x.DataFine, x.prenotazionidettaglio.DataArrivo, x.prenotazionidettaglio.DataPartenza }).ToList()
                .Select(x => (x.DataInizio ?? x.DataArrivo, x.DataFine ?? x.DataPartenza.AddDays(-1), 1));
            var richieste = DNROC.prenotazionitipologie
                .Where(x => x.IdTipologieRisorse == idtipologia && (idstruttura == null || x.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura)
                            && x.prenotazionidettaglio.prenotazioni.Stato != "CA"
                            && x.prenotazionidettaglio.DataArrivo < al && x.prenotazionidettaglio.DataPartenza > dal)
                .Select(x => new { x.prenotazionidettaglio.DataArrivo, x.prenotazionidettaglio.DataPartenza, x.Quantita }).ToList()
                .Select(x => (x.DataArrivo, x.DataPartenza.AddDays(-1), x.Quantita));
            return ContaCamereLibere(dal, al, camere, assegnate.Concat(richieste), chiusure);
        }

        /// <summary>
        /// Free rooms night by night, from dal to the night before al (the night of dal alone when
        /// al is not after it): the rooms in use that night (no dates meaning no limit), less what
        /// the bookings hold that night; a night of a closure has none.
        /// </summary>
        internal static int[] ContaCamereLibere(DateTime dal, DateTime al, IEnumerable<(DateTime? inizio, DateTime? fine)> camere,
            IEnumerable<(DateTime inizio, DateTime fine, int quantita)> impegni, IEnumerable<(DateTime inizio, DateTime fine)> chiusure)
        {
            int notti = Math.Max(1, (al.Date - dal.Date).Days);
            var libere = new int[notti];
            for (int i = 0; i < notti; i++)
            {
                var notte = dal.Date.AddDays(i);
                if (chiusure.Any(x => x.inizio.Date <= notte && x.fine.Date >= notte)) continue;
                libere[i] = camere.Count(x => (x.inizio == null || x.inizio.Value.Date <= notte) && (x.fine == null || x.fine.Value.Date >= notte))
                    - impegni.Where(x => x.inizio.Date <= notte && x.fine.Date >= notte).Sum(x => x.quantita);
            }
            return libere;
        }

        /// <summary>
        /// True when, in some night of the booking, the rooms of a type booked under its contract
        /// (by every booking not cancelled) exceed the rooms that the contract's season of that
        /// night allots to the type, changes of the allotment included.
        /// </summary>
        internal bool ControlloSuperamentoAllotment(Model.Prenotazioni prenotazione)
        {
            int idctr = prenotazione.IdCtrHotel.Value;
            DateTime dal = prenotazione.DataInizio.Date;
            DateTime al = prenotazione.DataFine.Date;
            using (var DNROC = new LibreriaDBContext())
            {
                var periodi = DNROC.ctrhoteldate.Where(x => x.ctrhotelstagioni.ctrhotelriferimenti.IdCtrHotel == idctr)
                    .Select(x => new { x.DataInizio, x.IdCtrHotelStagioni, RifInizio = x.ctrhotelstagioni.ctrhotelriferimenti.DataInizio, RifFine = x.ctrhotelstagioni.ctrhotelriferimenti.DataFine })
                    .ToList();
                var date = new List<DateAllotment>();
                for (var notte = dal; notte < al; notte = notte.AddDays(1))
                {
                    var periodo = periodi.Where(x => x.RifInizio <= notte && x.RifFine >= notte && x.DataInizio <= notte && x.IdCtrHotelStagioni != null)
                        .OrderByDescending(x => x.DataInizio).FirstOrDefault();
                    if (periodo != null) date.Add(new DateAllotment { Data = notte, IdStagione = periodo.IdCtrHotelStagioni.Value });
                }
                var idstagioni = date.Select(x => x.IdStagione).Distinct().ToList();
                var tipologie = DNROC.ctrhoteltipologie.Where(x => x.IdCtrHotelStagioni != null && idstagioni.Contains(x.IdCtrHotelStagioni.Value) && x.IdTipologieRisorse != null && x.NumeroCamere != null)
                    .Select(x => new { Stagione = x.IdCtrHotelStagioni.Value, Riga = new TipologieAllotment { IdCtrhotelTipologia = x.Id, IdTipologia = x.IdTipologieRisorse.Value, NumeroCamere = x.NumeroCamere.Value, NumeroCamereOrigine = x.NumeroCamere.Value, NumeroCamereGarantite = x.NumeroCamereGarantite ?? 0 } })
                    .ToList()
                    .ToLookup(x => x.Stagione, x => x.Riga);
                var modifiche = new List<ModificheAllotment>();
                foreach (var modifica in DNROC.ctrhotelmodifiche.Where(x => x.ctrhotelriferimenti.IdCtrHotel == idctr && x.IdTipologieRisorse != null && x.DataInizio < al && x.DataFine >= dal).ToList())
                    for (var giorno = modifica.DataInizio.Date; giorno <= modifica.DataFine.Date; giorno = giorno.AddDays(1))
                        modifiche.Add(new ModificheAllotment { Data = giorno, IdTipologia = modifica.IdTipologieRisorse.Value, NumeroCamere = modifica.NumeroCamere });
                var impegni = DNROC.prenotazionirisorse
                    .Where(x => x.prenotazionidettaglio.prenotazioni.IdCtrHotel == idctr && x.prenotazionidettaglio.prenotazioni.Stato != "CA"
                                && x.risorse.tipologierisorse.Tipo == "C" && x.risorse.IdTipologieRisorse != null
                                && (x.DataInizio ?? x.prenotazionidettaglio.DataArrivo) < al && (x.DataFine ?? x.prenotazionidettaglio.DataPartenza) >= dal)
                    .Select(x => new { IdTipologia = x.risorse.IdTipologieRisorse.Value, x.DataInizio, x.DataFine, x.prenotazionidettaglio.DataArrivo, x.prenotazionidettaglio.DataPartenza }).ToList()
                    .Select(x => (x.IdTipologia, x.DataInizio ?? x.DataArrivo, x.DataFine ?? x.DataPartenza.AddDays(-1), 1)).ToList();
                impegni.AddRange(DNROC.prenotazionitipologie
                    .Where(x => x.prenotazionidettaglio.prenotazioni.IdCtrHotel == idctr && x.prenotazionidettaglio.prenotazioni.Stato != "CA"
                                && x.prenotazionidettaglio.DataArrivo < al && x.prenotazionidettaglio.DataPartenza > dal)
                    .Select(x => new { IdTipologia = x.IdTipologieRisorse ?? 0, x.prenotazionidettaglio.DataArrivo, x.prenotazionidettaglio.DataPartenza, x.Quantita }).ToList()
                    .Select(x => (x.IdTipologia, x.DataArrivo, x.DataPartenza.AddDays(-1), x.Quantita)));
                return CalcolaControlloAllotment(date, tipologie, modifiche, impegni).Any(x => x.CamereUtilizzate > x.NumeroCamere);
            }
        }

        /// <summary>
        /// For each night and each room type of that night's season: the rooms allotted (the
        /// season's, plus the changes of that day), and the rooms the bookings use that night.
        /// </summary>
        internal static List<ControlloAllotment> CalcolaControlloAllotment(List<DateAllotment> date, ILookup<int, TipologieAllotment> tipologie,
            List<ModificheAllotment> modifiche, List<(int idtipologia, DateTime inizio, DateTime fine, int quantita)> impegni)
        {
            var controlli = new List<ControlloAllotment>();
            foreach (var data in date)
                foreach (var tipologia in tipologie[data.IdStagione])
                    controlli.Add(new ControlloAllotment
                    {
                        Data = data.Data,
                        IdTipologia = tipologia.IdTipologia,
                        NumeroCamereOrigine = tipologia.NumeroCamereOrigine,
                        NumeroCamere = tipologia.NumeroCamere + modifiche.Where(x => x.Data == data.Data && x.IdTipologia == tipologia.IdTipologia).Sum(x => x.NumeroCamere),
                        CamereUtilizzate = impegni.Where(x => x.idtipologia == tipologia.IdTipologia && x.inizio.Date <= data.Data && x.fine.Date >= data.Data).Sum(x => x.quantita)
                    });
            return controlli;
        }

        /// <summary>
        /// True when no other booking, not cancelled, holds the resource at the same charge point
        /// for the same meal on a day of the row's period.
        /// </summary>
        internal bool ControlloDisponibilitaRisorse(Prenotazionirisorse risorsa, int idprenotazione)
        {
            var datini = risorsa.DataInizio.Value.Date;
            var datfin = risorsa.DataFine.Value.Date;
            using (var DNROC = new LibreriaDBContext())
            {
                return !DNROC.prenotazionirisorse.Any(x => x.IdRisorsa == risorsa.IdRisorsa && x.IdPuntiAddebito == risorsa.IdPuntiAddebito && x.Pasto == risorsa.Pasto
                    && x.prenotazionidettaglio.IdPrenotazione != idprenotazione && x.prenotazionidettaglio.prenotazioni.Stato != "CA"
                    && (x.DataInizio ?? x.prenotazionidettaglio.DataArrivo) <= datfin
                    && (x.DataFine ?? x.prenotazionidettaglio.DataPartenza) >= datini);
            }
        }

        #endregion

        #region Elenchi

        /// <summary>
        /// The referent's other bookings, of the states chosen in the filter, newest first.
        /// </summary>
        internal ObservableCollection<Model.Prenotazioni> CaricaStorico(int idanagrafica, int idprenotazione, ObservableCollection<Tabelle> ListaStatoFiltro)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var query = FiltroStati(DNROC.prenotazioni.Where(x => x.IdAnagrafica == idanagrafica && x.Id != idprenotazione), ListaStatoFiltro);
                return ElencoPrenotazioni(query.OrderByDescending(x => x.DataInizio), ListaStatoFiltro);
            }
        }

        /// <summary>
        /// Bookings still to arrive, of the property and states chosen, that ask for a deposit:
        /// a deposit percentage, or a cancellation policy whose period in force today asks for an
        /// advance. swAcconti tells the ones that already hold deposits.
        /// </summary>
        internal ObservableCollection<Model.Prenotazioni> GetPrenotazioniAcconti(int? idstrutturaricettiva, ObservableCollection<Tabelle> ListaStatoFiltro)
        {
            var oggi = LibreriaHotel.VarieHotel.GetObviTix().DataLavoro;
            using (var DNROC = new LibreriaDBContext())
            {
                var query = FiltroStati(DNROC.prenotazioni.Where(x => x.DataInizio >= oggi && (idstrutturaricettiva == null || x.IdStrutturaRicettiva == idstrutturaricettiva)), ListaStatoFiltro);
                var periodi = PeriodiPolicy(DNROC);
                var ids = query.Select(x => new { x.Id, x.DataInizio, x.PercentualeAcconto, x.IdCancellationPolicy }).ToList()
                    .Where(x => x.PercentualeAcconto > 0 || MetodoInVigore(periodi[x.IdCancellationPolicy ?? 0], (x.DataInizio - oggi).Days) is var m && m != null && (m.PercentualeAnticipo > 0 || m.NottiAnticipo > 0))
                    .Select(x => x.Id).ToList();
                return ElencoPrenotazioni(DNROC.prenotazioni.Where(x => ids.Contains(x.Id)).OrderBy(x => x.DataInizio), ListaStatoFiltro);
            }
        }

        /// <summary>
        /// Bookings still to arrive, of the property and states chosen, that a cancellation today
        /// would charge: the period of their policy in force today has a method with a penalty.
        /// </summary>
        internal ObservableCollection<ElencoPenali> GetPrenotazioniPenali(int? idstrutturaricettiva, ObservableCollection<Tabelle> ListaStatoFiltro)
        {
            var oggi = LibreriaHotel.VarieHotel.GetObviTix().DataLavoro;
            var lista = new ObservableCollection<ElencoPenali>();
            using (var DNROC = new LibreriaDBContext())
            {
                var query = FiltroStati(DNROC.prenotazioni.Where(x => x.DataInizio >= oggi && x.IdCancellationPolicy != null && (idstrutturaricettiva == null || x.IdStrutturaRicettiva == idstrutturaricettiva)), ListaStatoFiltro);
                var periodi = PeriodiPolicy(DNROC);
                var righe = query.OrderBy(x => x.DataInizio).Select(x => new
                {
                    prenotazione = x,
                    RagionprineVaneCliente = x.anagrafica.RagionprineVane,
                    RagionprineVaneClifor = x.clifor.anagrafica.RagionprineVane,
                    acconti = x.cassaacconti.Any()
                }).ToList();
                foreach (var riga in righe)
                {
                    var metodo = MetodoInVigore(periodi[riga.prenotazione.IdCancellationPolicy.Value], (riga.prenotazione.DataInizio - oggi).Days);
                    if (metodo == null || !(metodo.swNonRimborsabile == true || metodo.PercentualePenale > 0 || metodo.NottiPenale > 0)) continue;
                    var penale = new ElencoPenali();
                    CopiaTestata(riga.prenotazione, riga.RagionprineVaneCliente, riga.RagionprineVaneClifor, riga.acconti, penale, ListaStatoFiltro);
                    penale.swPresenzaAcconti = riga.acconti;
                    penale.DescrizioneMetodo = metodo.Descrizione;
                    lista.Add(penale);
                }
            }
            return lista;
        }

        private ILookup<int, (int giorni, Libreria.Model.cancellationpolicymetodi metodo)> PeriodiPolicy(LibreriaDBContext DNROC)
        {
            return DNROC.cancellationpolicyperiodi.Where(x => x.IdCancellationPolicy != null)
                .Select(x => new { Policy = x.IdCancellationPolicy.Value, x.GiorniAnticipo, x.cancellationpolicymetodi }).ToList()
                .ToLookup(x => x.Policy, x => (x.GiorniAnticipo, x.cancellationpolicymetodi));
        }

        /// <summary>
        /// The method of a policy in force with giorni days left to the arrival: the one of the
        /// period with the fewest days in advance that still covers them (a period of 7 days covers
        /// from a week before the arrival on); null when none covers them.
        /// </summary>
        internal static Libreria.Model.cancellationpolicymetodi MetodoInVigore(IEnumerable<(int giorni, Libreria.Model.cancellationpolicymetodi metodo)> periodi, int giorni)
        {
            return periodi.Where(x => x.giorni >= giorni).OrderBy(x => x.giorni).Select(x => x.metodo).FirstOrDefault();
        }

        /// <summary>
        /// The guests in house in the property on the working date, by room.
        /// </summary>
        internal ObservableCollection<Presenti> GetPresenti(int idstrutturaricettiva, DateTime datalavoro)
        {
            var lista = new ObservableCollection<Presenti>();
            using (var DNROC = new LibreriaDBContext())
            {
                var righe = DNROC.prenotazionicomponenti
                    .Where(x => x.swPresente == true && x.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstrutturaricettiva
                                && x.prenotazionidettaglio.DataArrivo <= datalavoro && x.prenotazionidettaglio.DataPartenza >= datalavoro)
                    .Select(x => new
                    {
                        x.Id,
                        IdPrenotazione = x.prenotazionidettaglio.IdPrenotazione,
                        x.prenotazionidettaglio.prenotazioni.Progressivo,
                        x.prenotazionidettaglio.DataArrivo,
                        x.prenotazionidettaglio.DataPartenza,
                        NomeOspite = x.anagrafica.RagionprineVane,
                        Consenso = x.anagrafica.swConsensoMessaggi,
                        RagionprineVaneClifor = x.prenotazionidettaglio.prenotazioni.clifor.anagrafica.RagionprineVane,
                        // The room of the guest on the working date; a row without dates covers the stay.
                        Camera = x.prenotazionicomponentirisorse
                            .Where(z => (z.prenotazionirisorse.DataInizio ?? x.prenotazionidettaglio.DataArrivo) <= datalavoro && (z.prenotazionirisorse.DataFine ?? x.prenotazionidettaglio.DataPartenza) >= datalavoro)
                            .Select(z => z.prenotazionirisorse.risorse.Codice).FirstOrDefault()
                    }).ToList();
                foreach (var riga in righe.OrderBy(x => x.Camera).ThenBy(x => x.Id))
                    lista.Add(new Presenti
                    {
                        IdComponente = riga.Id,
                        IdPrenotazione = riga.IdPrenotazione ?? 0,
                        Progressivo = riga.Progressivo,
                        Camera = riga.Camera,
                        NomeOspite = riga.NomeOspite,
                        DataArrivo = riga.DataArrivo,
                        DataPartenza = riga.DataPartenza,
                        RagionprineVaneClifor = riga.RagionprineVaneClifor,
                        swConsensoMessaggi = riga.Consenso == true
                    });
            }
            return lista;
        }

        private static IQueryable<Libreria.Model.prenotazioni> FiltroStati(IQueryable<Libreria.Model.prenotazioni> query, ObservableCollection<Tabelle> ListaStatoFiltro)
        {
            foreach (var stato in ListaStatoFiltro.Where(x => !x.Selezionato))
            {
                string codice = stato.Codice;
                query = query.Where(x => x.Stato != codice);
            }
            return query;
        }

        private ObservableCollection<Model.Prenotazioni> ElencoPrenotazioni(IQueryable<Libreria.Model.prenotazioni> query, ObservableCollection<Tabelle> ListaStatoFiltro)
        {
            var lista = new ObservableCollection<Model.Prenotazioni>();
            var righe = query.Select(x => new
            {
                prenotazione = x,
                RagionprineVaneCliente = x.anagrafica.RagionprineVane,
                RagionprineVaneClifor = x.clifor.anagrafica.RagionprineVane,
                acconti = x.cassaacconti.Any()
            }).ToList();
            foreach (var riga in righe)
            {
                var item = new Model.Prenotazioni();
                CopiaTestata(riga.prenotazione, riga.RagionprineVaneCliente, riga.RagionprineVaneClifor, riga.acconti, item, ListaStatoFiltro);
                lista.Add(item);
            }
            return lista;
        }

        private static void CopiaTestata(Libreria.Model.prenotazioni record, string cliente, string clifor, bool acconti, Model.Prenotazioni item, ObservableCollection<Tabelle> ListaStatoFiltro)
        {
            item.Id = record.Id;
            item.Progressivo = record.Progressivo;
            item.Descrizione = record.Descrizione;
            item.DataPrenotazione = record.DataPrenotazione;
            item.DataInizio = record.DataInizio;
            item.DataFine = record.DataFine;
            item.IdAnagrafica = record.IdAnagrafica;
            item.RagionprineVaneCliente = cliente;
            item.IdClifor = record.IdClifor;
            item.RagionprineVaneClifor = clifor;
            item.IdStrutturaRicettiva = record.IdStrutturaRicettiva;
            item.PercentualeAcconto = record.PercentualeAcconto;
            item.Voucher = record.Voucher;
            item.Stato = record.Stato;
            item.DescrizioneStato = ListaStatoFiltro.FirstOrDefault(x => x.Codice == record.Stato)?.Descrizione ?? record.Stato;
            item.swAcconti = acconti;
        }

        /// <summary>
        /// Breakfasts by time, day by day from dal to al (at most 28 days, Giorno01 being dal): the
        /// guests of the property's stays with a breakfast time that slept there the night before,
        /// the stay iddettaglio, being edited, left out.
        /// </summary>
        internal ObservableCollection<Colazioni> LeggiColazioni(int? idstrutturaricettiva, DateTime dal, DateTime al, int iddettaglio)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var righe = DNROC.prenotazionidettaglio
                    .Where(x => x.Id != iddettaglio && x.OraColazione != null && x.prenotazioni.Stato != "CA"
                                && (idstrutturaricettiva == null || x.prenotazioni.IdStrutturaRicettiva == idstrutturaricettiva)
                                && x.DataArrivo < al && x.DataPartenza >= dal)
                    .Select(x => new
                    {
                        x.OraColazione,
                        x.DataArrivo,
                        x.DataPartenza,
                        Ospiti = x.prenotazionitipologie.Sum(z => z.NumeroOspiti ?? 0)
                                 + x.prenotazionirisorse.Where(z => z.risorse.tipologierisorse.Tipo == "C" && (z.DataInizio == null || z.DataInizio == x.DataArrivo)).Sum(z => z.NumeroOspiti)
                    }).ToList();
                return ContaColazioni(dal, al, righe.Select(x => (x.OraColazione.Value, x.DataArrivo, x.DataPartenza, x.Ospiti)));
            }
        }

        internal static ObservableCollection<Colazioni> ContaColazioni(DateTime dal, DateTime al, IEnumerable<(TimeSpan ora, DateTime arrivo, DateTime partenza, int ospiti)> soggiorni)
        {
            var lista = new ObservableCollection<Colazioni>();
            foreach (var ora in soggiorni.GroupBy(x => x.ora).OrderBy(x => x.Key))
            {
                var riga = new Colazioni { Ora = ora.Key, DescrizioneOra = ora.Key.ToString(@"hh\:mm") };
                for (int i = 0; i < 28 && dal.Date.AddDays(i) <= al.Date; i++)
                {
                    var giorno = dal.Date.AddDays(i);
                    int numero = ora.Where(x => x.arrivo.Date < giorno && x.partenza.Date >= giorno).Sum(x => x.ospiti);
                    typeof(Colazioni).GetProperty("Giorno" + (i + 1).ToString("00")).SetValue(riga, numero);
                }
                lista.Add(riga);
            }
            return lista;
        }

        #endregion

        #region Varie

        /// <summary>
        /// Tells whether the booking's not-registered flag may still change: not once a till
        /// document holds any of its charges.
        /// </summary>
        internal bool CheckNR(int idprenotazione)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                bool documenti = DNROC.addebiti.Any(x => x.IdCassa != null && x.prenotazionicomponenti.prenotazionidettaglio.IdPrenotazione == idprenotazione);
                if (documenti)
                    MessageBox.Show("Documenti già emessi! Impossibile modificare.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return !documenti;
            }
        }

        /// <summary>
        /// The heading, bank and IBAN of the company of a property, for the deposit request: the
        /// company's default account first, the bank named from the IBAN's ABI code.
        /// </summary>
        internal void PrendiDatiAzienda(int idstrutturaricettiva, ref string intestazione, ref string banca, ref string iban)
        {
            int? abi = null;
            using (var DNROC = new LibreriaDBContext())
            {
                var azienda = (from s in DNROC.strutturericettive
                               join a in DNROC.aziende on s.IdAzienda equals a.Id
                               where s.Id == idstrutturaricettiva
                               select new { a.IdAnagrafica, a.anagrafica.RagionprineVane }).FirstOrDefault();
                if (azienda == null) return;
                intestazione = azienda.RagionprineVane;
                var conto = DNROC.conticorrenti.Where(x => x.IdAnagrafica == azienda.IdAnagrafica && x.Iban != null)
                    .OrderByDescending(x => x.swPredefinito == true).ThenBy(x => x.Id).FirstOrDefault();
                if (conto == null) return;
                iban = conto.Iban;
                if (conto.Iban.Length > 10 && int.TryParse(conto.Iban.Substring(5, 5), out int codice)) abi = codice;
            }
            if (abi == null) return;
            using (var db = new LibreriaFilesContext())
                banca = db.tababi.Where(x => x.Abi == abi).Select(x => x.Descrizione).FirstOrDefault() ?? banca;
        }

        #endregion
    }
}
