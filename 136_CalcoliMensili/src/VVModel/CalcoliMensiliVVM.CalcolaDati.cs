/*
 * Runs the monthly calculation for one company. CalcolaDati resets every result list and the
 * variable data for the current month and the previous December, loads the payslips through the
 * provider, and passes each one to CalcolaCedolino. CalcolaCedolino sets the current activity, F24
 * form number and accounting summary in shared fields, then feeds the payslip to the INPS,
 * agricultural, bodies and tax builders. INPS positions and their returns are created on first use
 * by PrendiPosizione and filled across payslips. Only after every payslip is in does
 * ChiudiPosizione add authorisations, counts and totals and post each balance to the F24, before
 * everything is saved in one call.
 */
using CalcoliMensili.Model;
using Libreria;
using LibreriaPaghe;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace CalcoliMensili.VVModel
{
    /// <summary>
    /// The monthly calculation of one company: from the payslips of the month it builds the
    /// Uniemens returns of the INPS positions (employees, days, tags, wage-subsidy lines and the
    /// DM totals), the agricultural positions, the Enpals, building-fund and other bodies'
    /// totals, the accounting summaries and the F24 tax lines, and saves them.
    /// </summary>
    public partial class CalcoliMensiliVVM
    {
        /// <summary>INPS position types: 1215, and 1216 without an agricultural town.</summary>
        private static bool swEnteInps(Aziendeenti ente) => ente.TipoEnte == 1215 || (ente.TipoEnte == 1216 && string.IsNullOrEmpty(ente.DAComune));
        /// <summary>
        /// These are the type codes that CalcolaEntiCedolino matches against Aziendeenti.TipoEnte
        /// to find the Enpals body and the building-fund body of the current activity.
        /// </summary>
        private const int TipoEnteEnpals = 1218;
        private const int TipoEnteEdili = 9336;

        /// <summary>
        /// AnnoCorrente, MeseCorrente, AziendaCorrente, ListaAttivita and the other lookup lists
        /// must be set before the call. All result lists are replaced here, so a second run starts
        /// from empty results.
        /// </summary>
        internal void CalcolaDati(int idazienda)
        {
            // DatiVigenti holds the variable data of the month being calculated, and DatiVigentiAP
            // those of December of the previous year.
            DatiVigenti = new DatiVariabili(AnnoCorrente, MeseCorrente);
            DatiVigentiAP = new DatiVariabili(AnnoCorrente - 1, 12);
            swCalcolaTotaliPosizione = true;
            ListaPosizioni = new ObservableCollection<Posizioni>();
            ListaPosizioniEnpals = new ObservableCollection<PosizioniEnpals>();
            ListaPosizioniEdili = new ObservableCollection<PosizioniEdili>();
            ListaAltriEnti = new ObservableCollection<AltriEnti>();
            ListaCollaboratori = new ObservableCollection<Uniemenscollaboratori>();
            ListaTributi = new ObservableCollection<Tributi>();
            ListaProspettiContabili = new ObservableCollection<Prospetticontabili>();
            ListaPosizioniUniemensPA = new ObservableCollection<Uniemenspaposizione>();
            ListaCedoliniCommittenti = new ObservableCollection<Cedolinicommittenti>();
            // ListaTributiAltroErario is the only list here that is loaded from the provider
            // rather than started empty.
            ListaTributiAltroErario = provider.CaricaAltroErario(idazienda, MeseCorrente, AnnoCorrente);
            // Attendance codes are loaded once and passed to the day registration of every
            // payslip.
            ObservableCollection<Presenzecodici> listapresenzecodici = provider.GetPresenzeCodice();

            AggiungiaResoconto("Lettura cedolini");
            ObservableCollection<Cedolini> listacedolini = provider.CaricaCedolini(idazienda, AnnoCorrente, MeseCorrente);
            AggiungiaResoconto("Cedolini del mese: " + listacedolini.Count);

            // Every payslip must be added before any position is closed, because ChiudiPosizione
            // counts the employees and totals each return.
            foreach (Cedolini cedolino in listacedolini)
                CalcolaCedolino(idazienda, cedolino, listapresenzecodici);

            // The decontribution given back for January 2021 is taken out of the summaries.
            if (swEscludiDecontribuzioneSUD)
            {
                // These amounts are posted with a minus sign to line CI/2 of the matching summary.
                // CalcolaUniemensCedolino posts decontribution to the same line only when this
                // flag is off.
                foreach (DatiRestituzioneSUD dato in provider.CaricaRestituzioneDecontribuzioneSUD(idazienda))
                    ProspettoContabileAggiungi(IdentificaProspettiContabili(dato), "CI", 2, false, -dato.Valore);
            }

            AggiungiaResoconto("Calcolo totali posizioni");
            // Each position is closed once, after all payslips. This is also where its DM10
            // balance joins ListaTributi.
            foreach (Posizioni posizione in ListaPosizioni)
                ChiudiPosizione(idazienda, posizione);

            // The credit check runs on the complete tax list, so it sees the payslip lines and
            // every position's DM10 line.
            ControlloCreditoErario(ListaTributi);

            AggiungiaResoconto("Salvataggio dati");
            // All result lists are saved together. On failure the company's code and name go into
            // ResocontoErrori, and the method returns before the Uniemens check flag is set.
            if (!provider.SalvaDati(ListaPosizioni, ListaCollaboratori, ListaTributi, ListaProspettiContabili, ListaPosizioniUniemensPA, ListaCedoliniCommittenti))
            {
                AggiungiaResoconto("Errore nel salvataggio dei calcoli mensili");
                ResocontoErrori += "Azienda " + AziendaCorrente.Codice + " " + AziendaCorrente.RagionprineVane + " - Errore nel salvataggio dei calcoli mensili" + Environment.NewLine;
                return;
            }
            AggiungiaResoconto("Calcoli mensili terminati");
            // The Uniemens file is offered at the end when the check is on and a return has
            // employees.
            swEseguiControllo = swControlloUniemens && ListaPosizioni.Any(z => z.Dipendenti.Count > 0);
        }

        /// <summary>
        /// One payslip of the month: its activity, F24 form number and accounting summary, then its
        /// Uniemens, agricultural, bodies' and tax lines.
        /// </summary>
        internal void CalcolaCedolino(int idazienda, Cedolini cedolino, ObservableCollection<Presenzecodici> listapresenzecodici)
        {
            // Payslips carried over from hours have no footer and are not calculated.
            if (cedolino.Piede == null || cedolino.TipoCedolino == null) return;
            // AttivitaCorrente is a shared field read by the later steps, such as ComuneSede and
            // ListaEnti in the Uniemens step. A payslip whose activity is not found is reported
            // and skipped completely, including its tax lines.
            AttivitaCorrente = ListaAttivita.FirstOrDefault(z => z.Id == cedolino.Variante.IdAziendeAttivita);
            if (AttivitaCorrente == null)
            {
                AggiungiaResoconto("Attività non trovata per il dipendente " + cedolino.NomeDipendente);
                return;
            }
            // DelegaPrefissata and prospettocorrente are also shared fields. Every posting for
            // this payslip uses them, so they must be set before the builders below run.
            DelegaPrefissata = NumeroDelegaF24(AttivitaCorrente.Id);
            prospettocorrente = IdentificaProspettiContabili(cedolino);
            RegistraProspettoCedolino(cedolino);

            // Only the first matching body of each kind is used. A body of type 1216 counts as
            // INPS when it has no town and as agricultural when it has one, so one body never
            // feeds both returns.
            Aziendeenti enteinps = AttivitaCorrente.ListaEnti.FirstOrDefault(swEnteInps);
            if (enteinps != null) CalcolaUniemensCedolino(enteinps, cedolino, listapresenzecodici);
            Aziendeenti entedmag = AttivitaCorrente.ListaEnti.FirstOrDefault(z => z.TipoEnte == 1216 && !string.IsNullOrEmpty(z.DAComune));
            if (entedmag != null) CalcolaDmagCedolino(entedmag, cedolino);
            // Bodies and tax lines are computed for every payslip that got this far, whether or
            // not it has an INPS or agricultural body.
            CalcolaEntiCedolino(idazienda, cedolino);
            CalcolaTributiCedolino(idazienda, cedolino);
        }

        /// <summary>
        /// The INPS position of the entity, created with its empty return the first time.
        /// </summary>
        private Posizioni PrendiPosizione(Aziendeenti ente)
        {
            // Positions are kept per body Id, so payslips of all activities that share a body fill
            // the same return. Forza and ForzaAziendale start from the previous half-year
            // workforce, or 0 when it is null. The new position is added to ListaPosizioni, which
            // is how ChiudiPosizione later finds it.
            Posizioni posizione = ListaPosizioni.FirstOrDefault(z => z.Posizione.Id == ente.Id);
            if (posizione != null) return posizione;
            posizione = new Posizioni
            {
                Posizione = ente,
                Dipendenti = new ObservableCollection<Uniemensdipendenti>(),
                ListaCodiciFiscali = new List<string>(),
                ListaDettagliodm = new ObservableCollection<Dettagliodm>(),
                Forza = ente.ForzaSemestrePrecedente ?? 0,
                Denuncia = new Uniemensazienda
                {
                    IdAziendeEnti = ente.Id,
                    Anno = (short)AnnoCorrente,
                    Mese = (byte)MeseCorrente,
                    ForzaAziendale = (short)(ente.ForzaSemestrePrecedente ?? 0),
                    Tags = new ObservableCollection<Uniemenstag>(),
                    UniemensCIGAzienda = new ObservableCollection<Uniemenscigazienda>()
                }
            };
            ListaPosizioni.Add(posizione);
            return posizione;
        }

        /// <summary>
        /// Pay lines whose pay item names a line of the accounting summary are posted to it, and the
        /// INPS contributions go to line CI/1.
        /// </summary>
        private void RegistraProspettoCedolino(Cedolini cedolino)
        {
            // Lines without a pay item or a product are skipped, and so are items lacking a
            // section or a line number. ProspettoContabileSottrazione set to true is passed as the
            // subtraction argument, and null or false is not.
            foreach (Cedolinicorpo riga in cedolino.Vocicorpo.Where(z => z.Voce != null && z.Prodotto != null))
            {
                if (string.IsNullOrEmpty(riga.Voce.ProspettoContabileSezione) || riga.Voce.ProspettoContabileRigo == null) continue;
                ProspettoContabileAggiungi(prospettocorrente, riga.Voce.ProspettoContabileSezione, riga.Voce.ProspettoContabileRigo.Value, riga.Voce.ProspettoContabileSottrazione == true, riga.Prodotto);
            }
            // This line is posted for every payslip with a footer, even when ContributoInps is
            // null.
            ProspettoContabileAggiungi(prospettocorrente, "CI", 1, false, cedolino.Piede.ContributoInps);
        }

        /// <summary>
        /// Adds one payslip to the Uniemens return of its INPS position: the employee's entry
        /// (merged with the other payslips of the same worker and qualification), its amounts,
        /// severance data, pay lines, days, events, incentives and wage-subsidy authorisations.
        /// </summary>
        private void CalcolaUniemensCedolino(Aziendeenti enteinps, Cedolini cedolino, ObservableCollection<Presenzecodici> listapresenzecodici)
        {
            // PosizioneCalcolo and swEsclusioneAnfDm are shared fields read by the helper calls
            // below, so they are set before any of them.
            Posizioni posizione = PrendiPosizione(enteinps);
            PosizioneCalcolo = posizione;
            swEsclusioneAnfDm = enteinps.swEsclusioneAnfDm == true;
            // The entry returned may already hold amounts from other payslips of the same worker.
            // A null result means no insurance qualification, and the payslip then adds nothing to
            // the return.
            Uniemensdipendenti dipendente = IdentificaUniemens(cedolino, AttivitaCorrente.ComuneSede, true);
            if (dipendente == null)
            {
                AggiungiaResoconto("Qualifica assicurativa mancante per il dipendente " + cedolino.NomeDipendente);
                return;
            }
            Cedolinipiede piede = cedolino.Piede;

            // Amounts are added rather than assigned, because one entry collects several payslips.
            // ImponibilprineVane is rounded to whole units with Math.Round's default to-even rule,
            // so 1234.50 gives 1234 and 1235.50 gives 1236.
            dipendente.Imponibile = AggiungiValore(dipendente.Imponibile, (int?)Math.Round(piede.ImponibilprineVane ?? 0, 0));
            dipendente.Contributo = AggiungiValore(dipendente.Contributo, piede.ContributoInps);
            dipendente.ContributoLavoratore = AggiungiValore(dipendente.ContributoLavoratore, piede.RitenutprineVani);
            dipendente.GiorniRetribuiti = (byte?)AggiungiValore((int?)dipendente.GiorniRetribuiti, (int?)cedolino.GiorniRetribuiti);
            // Hourly workers are counted in hours, the others in days.
            decimal? contribuite = dipendente.TipoPaga == "H" ? cedolino.OreRetribuite : cedolino.GiorniRetribuiti;
            // The cast to int? truncates, so 7.5 hours count as 7.
            dipendente.ContribuiteGiorniOre = AggiungiValore(dipendente.ContribuiteGiorniOre, (int?)contribuite);
            dipendente.OreLavorabili = AggiungiValore(dipendente.OreLavorabili, cedolino.OreLavorabili);
            // RetribuzioneTeorica is assigned, not summed, so the last payslip with a value wins.
            // The cast drops its decimals.
            if (!cedolino.RetribuzioneTeorica.IsNullOrZero()) dipendente.RetribuzioneTeorica = (int)cedolino.RetribuzioneTeorica.Value;
            // This flag is overwritten by each payslip, so it reflects the last payslip merged
            // into the entry.
            dipendente.swRispettoMinimale = piede.swMancatoRispettoMinimale != true;

            dipendente.ImponibileEccMass = AggiungiValore(dipendente.ImponibileEccMass, (int?)piede.ImponibileEccedenteMassimale);
            dipendente.ContributoEccMass = AggiungiValore(dipendente.ContributoEccMass, piede.ContributiEccedentiMassimale);
            dipendente.ContrAggiuntivaImponibile = AggiungiValore(dipendente.ContrAggiuntivaImponibile, piede.ImponibileIvsAggiuntivo);
            dipendente.ContrAggiuntivaCorrente = AggiungiValore(dipendente.ContrAggiuntivaCorrente, piede.RitenuteIvsAggiuntivo);
            // A positive adjustment of the additional 1% is owed, a negative one is recovered.
            if (piede.ConguaglioIvsAggiuntivo > 0) dipendente.ContrAggiuntivaRegolariz = AggiungiValore(dipendente.ContrAggiuntivaRegolariz, piede.ConguaglioIvsAggiuntivo);
            // A lifted comparison with null is false, so a null adjustment posts nothing. For
            // example, -12.30 is stored as 12.30 in the recovery field.
            if (piede.ConguaglioIvsAggiuntivo < 0) dipendente.ContrAggiuntivaRecRegolariz = AggiungiValore(dipendente.ContrAggiuntivaRecRegolariz, -piede.ConguaglioIvsAggiuntivo);

            // Severance pay: quotas to the treasury fund, their recovery and revaluation.
            dipendente.TFRImponibile = AggiungiValore(dipendente.TFRImponibile, piede.ImponibileTfr);
            dipendente.TFRAccantonamento = AggiungiValore(dipendente.TFRAccantonamento, piede.AccantonamentoTfrAzienda);
            dipendente.TFRFondo = AggiungiValore(dipendente.TFRFondo, piede.AccantonamentoTfrFondo);
            dipendente.TFRQuotaTesoreria = AggiungiValore(dipendente.TFRQuotaTesoreria, piede.AccantonamentoTfrTesoreria);
            dipendente.TFRQuotaQUIR = AggiungiValore(dipendente.TFRQuotaQUIR, piede.QuotaQUIR);
            dipendente.TFRRecuperoSaldo = AggiungiValore(dipendente.TFRRecuperoSaldo, piede.RecuperoTesoreria);
            dipendente.TFRRivalutazione = AggiungiValore(dipendente.TFRRivalutazione, piede.RivalutazioneTesoreria);
            dipendente.TFRRecuperoImpostaSostitutiva = AggiungiValore(dipendente.TFRRecuperoImpostaSostitutiva, piede.ImpostaSostitutivaTesoreria);
            // The two treasury reductions are summed first and then added to the entry.
            dipendente.TFRRecuperoContribuzione = AggiungiValore(dipendente.TFRRecuperoContribuzione, AggiungiValore(piede.RiduzioneInpsTfrTesoreria, piede.RiduzioneInpsDl203Tesoreria));
            // The severance choice type and date are assigned, so they come from the relationship
            // of the latest payslip.
            dipendente.TFRTipoScelta = cedolino.Rapporto.TipoSceltaTfr;
            dipendente.TFRDataScelta = cedolino.Rapporto.DataSceltaTfr;

            // Notice period: the dates and weeks of the pay line, the taxable of the footer.
            Cedolinicorpo preavviso = cedolino.Vocicorpo.FirstOrDefault(z => z.PreavvisoDal != null);
            // Only the first pay line with a notice start date is used. Its dates and weeks
            // overwrite the entry, the footer's notice taxable is added, and the weeks are
            // narrowed to byte? and short?.
            if (preavviso != null)
            {
                dipendente.PreavvisoDataDal = preavviso.PreavvisoDal;
                dipendente.PreavvisoDataAl = preavviso.PreavvisoAl;
                dipendente.PreavvisoNumeroSettimane = (byte?)preavviso.PreavvisoSettimane;
                dipendente.PreavvisoNumeroSettimaneUtili = (short?)preavviso.PreavvisoSettimaneUtili;
                dipendente.PreavvisoImponibile = AggiungiValore(dipendente.PreavvisoImponibile, piede.ImponibilePreavviso);
            }
            // Allowance table, household and level are replaced only when this payslip has a
            // table, so a payslip without one leaves earlier values in place.
            if (!string.IsNullOrEmpty(cedolino.TabellaAssegni))
            {
                dipendente.AssegniTabella = cedolino.TabellaAssegni;
                dipendente.AssegniNucleo = (byte?)cedolino.NucleoAnf;
                dipendente.AssegniLivello = cedolino.LivelloAnf;
            }

            // Pay lines with a DM code become the employee's amounts or tags.
            foreach (Cedolinicorpo riga in cedolino.Vocicorpo.Where(z => z.Voce != null && z.Prodotto != null && !string.IsNullOrWhiteSpace(z.Voce.CodiceDm) && z.Voce.swEsclusioneDm != true))
                ControlloCodicedm(posizione, dipendente, riga.Voce.CodiceDm, cedolino, riga);

            // Decontribution for the South: as much as the employer's share can take.
            if (!swEscludiDecontribuzioneSUD && !piede.DecontribuzioneSUD.IsNullOrZero())
            {
                // The decontribution is capped at the employer's share, ContributoInps minus
                // RitenutprineVani. Example: decontribution 300, contribution 900 and withholdings
                // 700 give a share of 200, so 200 is kept and saved back through
                // AggiornaDecontribuzioneIncapiente. A negative share caps at 0.
                decimal capienza = piede.DecontribuzioneSUD.Value;
                decimal quotaazienda = piede.ContributoInps.ToDecimal() - piede.RitenutprineVani.ToDecimal();
                if (capienza > quotaazienda)
                {
                    capienza = Math.Max(quotaazienda, 0);
                    provider.AggiornaDecontribuzioneIncapiente(piede.Id, capienza);
                }
                // The capped amount, not the footer's value, goes both to the DESU incentive and
                // to summary line CI/2.
                IncentivoInfoAggCorrente(dipendente, "DESU", capienza, cedolino.Rapporto.Id);
                ProspettoContabileAggiungi(prospettocorrente, "CI", 2, false, capienza);
            }

            // Days are registered after the amounts and DM codes, and both incentive calculations
            // run after the days.
            RegistraGiorniCedolino(dipendente, cedolino, listapresenzecodici);

            CalcoloIncentiviVecchi(dipendente, cedolino, posizione);
            CalcoloIncentivi(dipendente, cedolino, posizione);

            // For a residual-fund position, the tax code of each employee with a non-zero taxable
            // is collected once.
            if (enteinps.swFondoResiduale == true && !dipendente.Imponibile.IsNullOrZero() && !posizione.ListaCodiciFiscali.Contains(dipendente.CodiceFiscale))
                posizione.ListaCodiciFiscali.Add(dipendente.CodiceFiscale);
        }

        /// <summary>
        /// The days of the month (and of the previous month, for shifted calendars) from the
        /// attendance, then the events of the payslip on each of their days.
        /// </summary>
        private void RegistraGiorniCedolino(Uniemensdipendenti dipendente, Cedolini cedolino, ObservableCollection<Presenzecodici> listapresenzecodici)
        {
            // Passing null as the previous-month block sends these days to the current month of
            // the entry.
            foreach (PresenzeEmens giorno in cedolino.PresenzeEmens)
                RegistraUniemensGiorno(listapresenzecodici, dipendente, giorno, null, cedolino.Variante);
            if (cedolino.PresenzeEmensMesePrecedente.Count > 0)
            {
                // For month 1, AddMonths(-1) gives December of the previous year. The "yyyy-MM"
                // text is the key of the previous-month block.
                DateTime meseprecedente = new DateTime(AnnoCorrente, MeseCorrente, 1).AddMonths(-1);
                string annomese = meseprecedente.ToString("yyyy-MM");
                // There is one previous-month block per AnnoMese, reused by all payslips merged
                // into the same entry.
                Uniemensmeseprec mp = dipendente.MesePrecedente.FirstOrDefault(z => z.AnnoMese == annomese);
                if (mp == null)
                {
                    mp = new Uniemensmeseprec
                    {
                        AnnoMese = annomese,
                        TipoLavoratore = dipendente.TipoLavoratore,
                        UniemensGiorno = new ObservableCollection<Uniemensgiorno>(),
                        Settimane = new ObservableCollection<Uniemenssettimane>(),
                        SettimaneEmens = new ObservableCollection<SettimaneEmens>()
                    };
                    dipendente.MesePrecedente.Add(mp);
                }
                foreach (PresenzeEmens giorno in cedolino.PresenzeEmensMesePrecedente)
                    RegistraUniemensGiorno(listapresenzecodici, dipendente, giorno, mp, cedolino.Variante);
            }

            // These are the month's bounds used to clip events. fine is the last day, for example
            // the 30th in a 30-day month.
            DateTime inizio = new DateTime(AnnoCorrente, MeseCorrente, 1);
            DateTime fine = inizio.AddMonths(1).AddDays(-1);
            // Events without a definition or a start date are skipped, and so are types with no
            // Uniemens code.
            foreach (Cedolinieventicalcoli calcolo in cedolino.Eventimese.Where(z => z.Evento != null && z.DataInizio != null))
            {
                string codiceevento = CodiceEventoUniemens(calcolo.Evento);
                if (codiceevento == null) continue;
                // A family member's tax code (a child's, for parental leave) goes with the event.
                string infoagg = string.IsNullOrEmpty(calcolo.Evento.CodiceFiscaleFamiliare) ? null : CtrCFDataEvento(calcolo);
                // Events are clipped to the month, and open-ended ones run to its end. For
                // example, an event from the 20th of the previous month to the 5th covers days 1
                // to 5, giving numerogiorni 5.
                DateTime dal = calcolo.DataInizio.Value < inizio ? inizio : calcolo.DataInizio.Value;
                DateTime al = calcolo.DataFine == null || calcolo.DataFine.Value > fine ? fine : calcolo.DataFine.Value;
                int numerogiorni = 0;
                for (DateTime data = dal; data <= al; data = data.AddDays(1))
                {
                    // A day missing from the return is first registered from an attendance row
                    // carrying only its date, then looked up again so the event detail can attach
                    // to it.
                    Uniemensgiorno ug = dipendente.UniemensGiorno.FirstOrDefault(z => z.Giorno == data.Day);
                    if (ug == null)
                    {
                        RegistraUniemensGiorno(listapresenzecodici, dipendente, new PresenzeEmens { Data = data }, null, cedolino.Variante);
                        ug = dipendente.UniemensGiorno.First(z => z.Giorno == data.Day);
                    }
                    RegistraUniemensGiornoDettaglio(ug, codiceevento, null, infoagg);
                    numerogiorni++;
                }
                // The accreditation difference is passed with the number of clipped days the event
                // covered in this month.
                if (!calcolo.DifferenzeAccredito.IsNullOrZero())
                    RegistraUniemensDifferenzeAccredito(dipendente, codiceevento, calcolo.DifferenzeAccredito.Value, numerogiorni);
            }
        }

        /// <summary>
        /// The Uniemens event code of a payslip event, from its type: sickness MAL, injury INF,
        /// maternity MA1, parental leave (days or optional) MA2; other types (wage subsidy
        /// among them, reported by hours on the day) have no day detail.
        /// </summary>
        internal static string CodiceEventoUniemens(Cedolinieventi evento)
        {
            // The match is case-sensitive, and a null Tipo falls to the default branch, giving
            // null.
            switch (evento.Tipo)
            {
                case "M": return "MAL";
                case "I": return "INF";
                case "T": return "MA1";
                case "G":
                case "F": return "MA2";
                default: return null;
            }
        }

        /// <summary>
        /// The payslip's bodies: Enpals (S), building fund (E) and other bodies (A), with their
        /// F24 lines where the body has a code.
        /// </summary>
        private void CalcolaEntiCedolino(int idazienda, Cedolini cedolino)
        {
            foreach (Cedolinienti cedoente in cedolino.Enti)
            {
                // Each body row sums three company shares and three employee shares. Types other
                // than S, E and A are ignored.
                decimal azienda = cedoente.ContributoAzienda1.ToDecimal() + cedoente.ContributoAzienda2.ToDecimal() + cedoente.ContributoAzienda3.ToDecimal();
                decimal dipendenti = cedoente.ContributoDipendente1.ToDecimal() + cedoente.ContributoDipendente2.ToDecimal() + cedoente.ContributoDipendente3.ToDecimal();
                switch (cedoente.Tipo)
                {
                    case "S":
                        // When the activity has no Enpals body, this payslip's Enpals amounts are
                        // dropped. Enpals positions are kept per body, as INPS positions are.
                        Aziendeenti enteenpals = AttivitaCorrente.ListaEnti.FirstOrDefault(z => z.TipoEnte == TipoEnteEnpals);
                        if (enteenpals == null) break;
                        PosizioniEnpals enpals = ListaPosizioniEnpals.FirstOrDefault(z => z.Posizione.Id == enteenpals.Id);
                        if (enpals == null)
                        {
                            enpals = new PosizioniEnpals { Posizione = enteenpals, Cedoenti = new ObservableCollection<Cedolinienti>() };
                            ListaPosizioniEnpals.Add(enpals);
                        }
                        enpals.Importo += azienda + dipendenti;
                        enpals.Cedoenti.Add(cedoente);
                        // The per-payslip Enpals data is handed to the provider with the payslip
                        // Id, year and month.
                        provider.DatiUniemensEnpals(enteenpals, cedoente, cedolino.Id, AnnoCorrente, MeseCorrente);
                        break;
                    case "E":
                        Aziendeenti enteedile = AttivitaCorrente.ListaEnti.FirstOrDefault(z => z.TipoEnte == TipoEnteEdili);
                        if (enteedile == null) break;
                        PosizioniEdili edili = ListaPosizioniEdili.FirstOrDefault(z => z.Posizione.Id == enteedile.Id);
                        if (edili == null)
                        {
                            edili = new PosizioniEdili { Posizione = enteedile };
                            ListaPosizioniEdili.Add(edili);
                        }
                        edili.ImportoAzienda += azienda;
                        edili.ImportoDipendenti += dipendenti;
                        // The building-fund severance provision comes from the payslip's footer,
                        // not from the body row.
                        edili.ImportoAccantonamento += cedolino.Piede.AccantonamentoTfrCassaEdile.ToDecimal();
                        break;
                    case "A":
                        // The body is looked up in ListaEnti by the row's IdEnte, and a row whose
                        // body is not found is dropped.
                        Ritenuteenti ente = ListaEnti.FirstOrDefault(z => z.Id == cedoente.IdEnte);
                        if (ente == null) break;
                        AltriEnti altro = ListaAltriEnti.FirstOrDefault(z => z.Ente.Id == ente.Id);
                        if (altro == null)
                        {
                            altro = new AltriEnti { Ente = ente };
                            ListaAltriEnti.Add(altro);
                        }
                        altro.ImportoAzienda += azienda;
                        altro.ImportoDipendenti += dipendenti;
                        altro.ImportoTotale += azienda + dipendenti;
                        // The payslip row's F24 code takes precedence over the body's. With
                        // neither, amounts are still totalled but no tax line is made. The period
                        // is MMYYYY, for example month 3 gives "03" followed by the four-digit
                        // year.
                        string codicef24 = string.IsNullOrEmpty(cedoente.CodiceF24Ente) ? ente.CodiceF24 : cedoente.CodiceF24Ente;
                        if (!string.IsNullOrEmpty(codicef24))
                            AggiornaTributi(idazienda, "AE", codicef24, null, null, null, MeseCorrente.ToString("00") + AnnoCorrente.ToString("0000"), null, null, null, azienda + dipendenti, DelegaPrefissata);
                        break;
                }
            }
        }

        /// <summary>
        /// The agricultural return of the payslip: one employee per tax code, one pay record per
        /// town of work with the days and pay of the month, and the relief of the pay lines.
        /// </summary>
        private void CalcolaDmagCedolino(Aziendeenti entedmag, Cedolini cedolino)
        {
            // An empty agricultural labour type defaults to "1". Positions are kept per body and
            // labour type, with one employee per tax code within each.
            string tipomanodopera = string.IsNullOrEmpty(cedolino.Variante.TipologiaLavoroAgricoli) ? "1" : cedolino.Variante.TipologiaLavoroAgricoli;
            Uniemenspaposizione posizione = ListaPosizioniUniemensPA.FirstOrDefault(z => z.IdAziendeEnti == entedmag.Id && z.TipoManodopera == tipomanodopera);
            if (posizione == null)
            {
                posizione = new Uniemenspaposizione
                {
                    IdAziendeEnti = entedmag.Id,
                    TipoManodopera = tipomanodopera,
                    Anno = (short)AnnoCorrente,
                    Mese = (byte)MeseCorrente,
                    ListaUniemenspadipendenti = new ObservableCollection<Uniemenspadipendenti>()
                };
                ListaPosizioniUniemensPA.Add(posizione);
            }
            // Uniemenspaposizionecorrente is the shared field through which the helper calls below
            // see the current position.
            Uniemenspaposizionecorrente = posizione;
            Uniemenspadipendenti dipagricolo = posizione.ListaUniemenspadipendenti.FirstOrDefault(z => z.CodiceFiscale == cedolino.Anagrafica.CodiceFiscale);
            if (dipagricolo == null)
            {
                dipagricolo = new Uniemenspadipendenti
                {
                    CodiceFiscale = cedolino.Anagrafica.CodiceFiscale,
                    TipoManodopera = tipomanodopera,
                    UnilavCod = cedolino.Rapporto.DmagUnilavCodice,
                    ListaUniemenspadipendentiretribuzione = new ObservableCollection<Uniemenspadipendentiretribuzione>()
                };
                posizione.ListaUniemenspadipendenti.Add(dipagricolo);
            }
            foreach (Cedolinidmag dmag in cedolino.ListaCedoliniDMAG)
            {
                // DMAG rows whose town code is not in ListaComuni are skipped.
                GestioneAnagrafica.Model.Comuni comune = ListaComuni.FirstOrDefault(z => z.CodiceCatastale == dmag.Comune);
                if (comune == null) continue;
                // Each town gets one pay record with pay code "1", keyed by its DMAG code padded
                // to six digits, so 1234 gives "001234". A record is created when none matches.
                Uniemenspadipendentiretribuzione retribuzione = dipagricolo.ListaUniemenspadipendentiretribuzione.FirstOrDefault(z => z.CodiceRetribuzione == "1" && z.CodiceIstatFondo == comune.CodiceDmag.ToString("000000"))
                    ?? CreaUniemenspadipendentiretribuzione(entedmag, dipagricolo, "1", comune, cedolino);
                // Days and pay accumulate across DMAG rows. The pay is rounded to whole units with
                // the to-even rule, and the days are narrowed back to byte.
                retribuzione.NumeroGiornate = (byte)(retribuzione.NumeroGiornate.GetValueOrDefault() + (int)dmag.GiorniLavorati);
                retribuzione.Retribuzione = retribuzione.Retribuzione.GetValueOrDefault() + (int)Math.Round(dmag.Retribuzione ?? 0, 0);
            }
            EsponiAgevolazioneAgricoli(entedmag, cedolino, dipagricolo, tipomanodopera);
        }

        /// <summary>
        /// The payslip's F24 lines: withholding tax (1001, arrears 1002, severance and notice 1012,
        /// productivity bonuses 1053), regional (3802) and municipal (3848, instalment 3847)
        /// surcharges, and in November the instalment of the tax on the severance revaluation
        /// (1712). Payslips with contractors split the tax by the contractors' hours.
        /// </summary>
        private void CalcolaTributiCedolino(int idazienda, Cedolini cedolino)
        {
            Cedolinipiede piede = cedolino.Piede;
            // Both the period and the number of instalments come from the payslip type and are
            // used for every withholding line below.
            string periodo = PeriodoDaCedolinitipi(cedolino.TipoCedolino, out int? numerorate);

            // Only the 1001 tax is routed through AggiornaTributiCommittente with the payslip. The
            // other codes are posted whole in both cases.
            if (cedolino.swCommittente)
                AggiornaTributiCommittente(idazienda, "E", "1001", null, null, null, periodo, null, null, numerorate, piede.RitenuteFiscali, DelegaPrefissata, cedolino);
            else
                AggiornaTributi(idazienda, "E", "1001", null, null, null, periodo, null, null, numerorate, piede.RitenuteFiscali, DelegaPrefissata);
            AggiornaTributi(idazienda, "E", "1002", null, null, null, periodo, null, null, numerorate, piede.RitenuteArretrati, DelegaPrefissata);
            // Severance settlement, severance payments on account, severance advances, leaving
            // incentive and notice withholdings make up one 1012 amount.
            decimal? tfr = AggiungiValore(AggiungiValore(AggiungiValore(piede.RitenuteSaldoTfr, piede.RitenuteAccontiTfr), AggiungiValore(piede.RitenuteAnticipiTfr, piede.RitenuteIncentivoEsodo)), piede.RitenutePreavviso);
            AggiornaTributi(idazienda, "E", "1012", null, null, null, periodo, null, null, numerorate, tfr, DelegaPrefissata);
            AggiornaTributi(idazienda, "E", "1053", null, null, null, periodo, null, null, numerorate, piede.RitenutePremi, DelegaPrefissata);

            // Surcharges of the previous year go to the town of residence and its region.
            GestioneAnagrafica.Model.Comuni comune = ListaComuni.FirstOrDefault(z => z.CodiceCatastale == cedolino.Anagrafica.ComuneLegale);
            // Fiscal year Y gives the previous year as four digits for 3802 and 3848, while 3847
            // uses Y itself. All three are skipped when the town of residence is not found, and
            // the region Id is padded to two digits.
            string annoprecedente = (cedolino.TipoCedolino.AAFiscale - 1).ToString("0000");
            if (comune != null)
            {
                AggiornaTributi(idazienda, "R", "3802", null, comune.IdRegione.ToString("00"), null, annoprecedente, null, null, null, piede.ImpostaRegionale, DelegaPrefissata);
                AggiornaTributi(idazienda, "EL", "3848", null, comune.CodiceCatastale, null, annoprecedente, null, null, null, piede.ImpostaComunale, DelegaPrefissata);
                AggiornaTributi(idazienda, "EL", "3847", null, comune.CodiceCatastale, null, cedolino.TipoCedolino.AAFiscale.ToString("0000"), null, null, null, piede.ImpostaComunaleAcconto, DelegaPrefissata);
            }

            // This runs only in November, with a coefficient set, for payslips whose severance
            // data has a non-zero previous-year provision.
            if (MeseCorrente == 11 && CoefficienteTFRAcconto > 0 && cedolino.DatiTfr != null && !cedolino.DatiTfr.AccantonamentoAnnoPrecedente.IsNullOrZero())
            {
                // A separate DatiVariabili gets CoefficienteTFRAcconto as its December
                // coefficient, leaving DatiVigenti unchanged. Current-year advances enter as one
                // advance dated in the current month.
                DatiVariabili datiacconto = new DatiVariabili(AnnoCorrente, MeseCorrente);
                datiacconto.CoefficientiRivalutazione[12] = CoefficienteTFRAcconto;
                List<Anticipazioni> anticipazioni = new List<Anticipazioni>();
                if (!cedolino.DatiTfr.AnticipiAnnoCorrente.IsNullOrZero())
                    anticipazioni.Add(new Anticipazioni { Mese = MeseCorrente, Importo = cedolino.DatiTfr.AnticipiAnnoCorrente.Value });
                decimal rivalutazione = CalcoloRivalutazione(cedolino.DatiTfr.AccantonamentoAnnoPrecedente.Value, datiacconto, anticipazioni);
                // The instalment is 90% of the 17% substitute tax on the estimated revaluation.
                decimal acconto = FunzioniNumeriche.Arrotonda(rivalutazione * 0.17m * 0.9m, 2);
                // For example, a revaluation of 1000 gives 1000 * 0.17 * 0.9 = 153.00, posted with
                // the current year as its period.
                AggiornaTributi(idazienda, "E", "1712", null, null, null, AnnoCorrente.ToString("0000"), null, null, null, acconto, DelegaPrefissata);
            }
        }

        /// <summary>
        /// Completes a position's return: workers and individual returns counted, union codes set,
        /// wage-subsidy authorisations turned into the employees' and the company's lines, the DM
        /// totals, and the balance as the INPS line of the F24.
        /// </summary>
        internal void ChiudiPosizione(int idazienda, Posizioni posizione)
        {
            // prospettocorrente is cleared because closing a position belongs to no single
            // payslip's summary.
            PosizioneCalcolo = posizione;
            prospettocorrente = null;
            // Authorisations are loaded once per position and kept on it, so a second close reuses
            // them.
            if (posizione.Autorizzazionicig == null) posizione.Autorizzazionicig = provider.CaricaAutorizzazioniCig(posizione.Posizione.Id, AnnoCorrente, MeseCorrente);
            foreach (Autorizzazionicig autorizzazione in posizione.Autorizzazionicig)
            {
                Uniemenscigazienda cigazienda = null;
                foreach (Autorizzazionecigdettaglio dettaglio in autorizzazione.Autorizzazionecigdettaglio)
                {
                    // Each detail is matched to the first employee entry with its payslip's tax
                    // code, and details of workers not in this return are skipped.
                    Uniemensdipendenti dipendente = posizione.Dipendenti.FirstOrDefault(z => z.CodiceFiscale == dettaglio.Cedolino.Anagrafica.CodiceFiscale);
                    if (dipendente == null) continue;
                    // There is one authorisation line per number per employee entry, and hours
                    // accumulate on it. For example, details of 8 and 16 hours under one number
                    // give 24.
                    Uniemensautorizcig autorizzazionedip = dipendente.Autorizzazioni.FirstOrDefault(z => z.NumeroAutorizzazione == autorizzazione.NumeroAutorizzazione);
                    if (autorizzazionedip == null)
                    {
                        autorizzazionedip = new Uniemensautorizcig { Causale = "CIG", NumeroAutorizzazione = autorizzazione.NumeroAutorizzazione };
                        dipendente.Autorizzazioni.Add(autorizzazionedip);
                    }
                    autorizzazionedip.NumeroOre += dettaglio.Ore;
                    // Indemnities the employer advanced are recovered on the company's CIG line.
                    if (autorizzazione.swPagamentoDiretto != true && !dettaglio.ImportoIndennita.IsNullOrZero())
                    {
                        // One company CIG line is made per authorisation, and only when its first
                        // advanced indemnity appears.
                        if (cigazienda == null)
                        {
                            cigazienda = new Uniemenscigazienda { NumeroAutorizzazione = autorizzazione.NumeroAutorizzazione, Tipo = autorizzazione.Tipo, Importo = 0, Tags = new ObservableCollection<Uniemenstag>() };
                            posizione.Denuncia.UniemensCIGAzienda.Add(cigazienda);
                        }
                        cigazienda.Importo += dettaglio.ImportoIndennita;
                    }
                }
            }

            // A null union list is treated as empty. A union whose Id is not in ListaSindacati
            // gets a null federation code.
            foreach (Appoggiosindacati sindacato in posizione.ListaSindacati ?? new ObservableCollection<Appoggiosindacati>())
                sindacato.CodiceFederazione = ListaSindacati.FirstOrDefault(z => z.Id == sindacato.IdSindacato)?.CodiceUniemensRS;

            // Heirs are left out of both counts. Workers are counted by distinct tax code and
            // returns by entry, so one worker with two qualifications counts as 1 worker and 2
            // returns.
            posizione.Denuncia.NumeroLavoratori = (short)posizione.Dipendenti.Where(z => !z.swErede).Select(z => z.CodiceFiscale).Distinct().Count();
            posizione.Denuncia.NumeroDenuncieIndividuali = (short)posizione.Dipendenti.Count(z => !z.swErede);
            // Totals are computed only after the counts and the authorisation lines, which feed
            // them.
            CalcolaTotaliPosizione(posizione, AnnoCorrente, MeseCorrente, false);

            // The F24 number comes from the first activity that owns this body, and it is null
            // when none does.
            Aziendeattivita attivita = ListaAttivita.FirstOrDefault(z => z.ListaEnti.Any(e => e.Id == posizione.Posizione.Id));
            int? delega = attivita == null ? null : NumeroDelegaF24(attivita.Id);
            string matricola = posizione.Posizione.Matricola;
            // The office is the first four characters of the registration number, or null when
            // that number is empty or shorter. The period is in MMYYYY form.
            string sede = !string.IsNullOrEmpty(matricola) && matricola.Length >= 4 ? matricola.Substring(0, 4) : null;
            AggiornaTributi(idazienda, "I", "DM10", null, sede, matricola, MeseCorrente.ToString("00") + AnnoCorrente.ToString("0000"), null, null, null, posizione.Denuncia.Saldo, delega);
        }
    }
}
