/*
 * Reads payroll data through LibreriaDBContext and builds the summaries that feed a sector-study
 * and ISA declaration for one company and year. Each loader opens its own context, runs one query
 * over the pay slips (or, for apprentices, over employment variants and then their pay slips), and
 * folds the rows into in-memory buckets found with FirstOrDefault and created on first use.
 * Headcounts are kept apart from day and amount totals: a separate list of already-seen tax codes
 * decides whether a row adds one employee. No state is shared between calls, so the loaders can
 * run in any order.
 */
using Controlli.Dialogs;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using StudiSettore.VVModel;
using StudiSettore.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Media.Animation;
using Microsoft.EntityFrameworkCore;
using GestioneAnagrafica.DataAccess;
using System.Windows.Threading;
using LibreriaPaghe;
using System.Windows;
using System.Windows.Documents;

namespace StudiSettore.DataAccess
{
    /// <summary>
    /// Stateless provider: every method opens and disposes its own LibreriaDBContext and returns
    /// freshly built collections, so results never hold tracked entities across calls.
    /// </summary>
    public class StudiSettoreProvider : ZENRELORModel
    {

        #region Azienda
        /// <summary>
        /// Returns every company with its registry data eagerly loaded through Include, so reading
        /// record.anagrafica inside the loop does not trigger a lazy load per row.
        /// </summary>
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Aziende> ListaAziende = new();
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                foreach (var record in dbContext.aziende.Include("anagrafica"))
                {
                    Aziende campoazienda = new Aziende();
                    campoazienda.Id = (int)record.Id;
                    campoazienda.Codice = record.Codice;
                    campoazienda.RagionprineVane = record.anagrafica.RagionprineVane;
                    campoazienda.CodiceFiscale = record.anagrafica.CodiceFiscale;
                    campoazienda.PartitaIva = record.anagrafica.PartitaIva;
                    // The internal description falls back to the company name when it is null or
                    // empty, so the list always has text to show.
                    if (string.IsNullOrEmpty(record.anagrafica.DescrizioneInterna))
                        campoazienda.DescrizioneInterna = record.anagrafica.RagionprineVane;
                    else
                        campoazienda.DescrizioneInterna = record.anagrafica.DescrizioneInterna;
                    campoazienda.IdAnagrafica = record.anagrafica.Id;
                    ListaAziende.Add(campoazienda);
                }
            }

            return ListaAziende;

        }

        #endregion

        #region Studi di settore
        /// <summary>
        /// Groups the year's pay slips by qualification, level and sex, and adds extra "Di cui
        /// stagionali" rows per sex for seasonal workers; the model argument is not read here.
        /// </summary>
        public ObservableCollection<StudiSettoreQualifiche> CaricaStudiSettoreQualifiche(StudiSettore.Model.StudiSettore StudiSettore, StudiSettoreVVM model)
        {
            // Percentage that marks a full-time pay slip; any other non-zero part-time percentage
            // scales the paid days.
            int _percentualeTempoPieno = 100;
            // Keys (tax code, qualification id, level id) already counted, so an employee adds one
            // to Dipendenti only on the first pay slip for that combination and again if the
            // qualification or level changes.
            List<StudiSettoreDipendenti> utilizzati = new();
            ObservableCollection<StudiSettoreQualifiche> qualifiche = new();
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // Pay slips of the selected company whose competence month, stored as yyyymm,
                // falls in the chosen year (202305 / 100 = 2023); activities with pay type "D" are
                // left out. ToList runs the query once, so the loop works on materialized rows.
                var datilista = (from Tced in dbContext.cedolini
                                 where Tced.rapportilavorovarianti.aziendeattivita.aziende.Id == StudiSettore.Azienda.Id
                                 && Tced.cedolinitipi.MeseCompetenza / 100 == StudiSettore.Anno
                                 && (Tced.rapportilavorovarianti.aziendeattivita.TipoPaghe == null || Tced.rapportilavorovarianti.aziendeattivita.TipoPaghe != "D")
                                 select new
                                 {
                                     Cedolino = Tced,
                                     Variante = Tced.rapportilavorovarianti,
                                     Rapporto = Tced.rapportilavorovarianti.rapportilavoro,
                                     Anagrafica = Tced.rapportilavorovarianti.rapportilavoro.anagrafica,
                                     Qualifica = Tced.rapportilavorovarianti.qualifiche,
                                     Livello = Tced.rapportilavorovarianti.livelli
                                 }).ToList();
                foreach (var item in datilista)
                {
                    // A null Attivita means every activity of the company is included; otherwise
                    // only variants of that activity.
                    if ((StudiSettore.Attivita == null) || (item.Variante.IdAziendeAttivita == StudiSettore.Attivita.Id))
                    {
                        // Part-time variants are looked up again by code with the "(PT)" suffix,
                        // which keeps part-time staff in a separate row from full-time staff with
                        // the same qualification, level and sex.
                        StudiSettoreQualifiche campo = qualifiche.FirstOrDefault(x => x.IdQualifica == item.Qualifica.Id &&
                        x.IdLivello == item.Variante.IdLivello && x.Sesso == item.Anagrafica.Sesso);
                        if (item.Variante.OrePartTime.HasValue)
                            campo = qualifiche.FirstOrDefault(x => x.CodiceQualifica == item.Qualifica.Codice + "(PT)" &&
                            x.IdLivello == item.Variante.IdLivello && x.Sesso == item.Anagrafica.Sesso);

                        // First row for this key: the bucket is created with the codes and
                        // descriptions, suffixed with "(PT)" for part-time variants, and the level
                        // code is copied only when a level id exists.
                        if (campo == null)
                        {
                            campo = new StudiSettoreQualifiche();
                            campo.IdQualifica = item.Variante.IdQualifica;
                            campo.CodiceQualifica = item.Qualifica.Codice;
                            campo.DescrizioneQualifica = item.Qualifica.Descrizione;
                            if (item.Variante.OrePartTime.HasValue)
                            {
                                campo.CodiceQualifica += "(PT)";
                                campo.DescrizioneQualifica += "(PT)";
                            }
                            campo.IdLivello = item.Variante.IdLivello;
                            if (campo.IdLivello.HasValue)
                                campo.Livello = item.Livello.Codice;
                            campo.Sesso = item.Anagrafica.Sesso;
                            qualifiche.Add(campo);
                        }
                        // Stays 0 for an already-counted employee, so later pay slips still add
                        // days and CIG hours without inflating the headcount.
                        int incrementadipendenti = 0;

                        string codfis = item.Anagrafica.CodiceFiscale;
                        int idqualifica = item.Variante.IdQualifica;
                        int? idlivello = item.Variante.IdLivello;
                        if (utilizzati.FirstOrDefault(x => x.CodiceFiscale == codfis && x.IdQualifica == idqualifica && x.IdLivello == idlivello) == null)
                        {
                            incrementadipendenti = 1;
                            utilizzati.Add(new StudiSettoreDipendenti { CodiceFiscale = codfis, IdQualifica = idqualifica, IdLivello = idlivello });
                        }
                        // Days worked and CIG hours are summed as stored, without part-time
                        // scaling.
                        campo.Dipendenti = FunzioniNumeriche.AggiungiValore(campo.Dipendenti, incrementadipendenti);
                        campo.GiorniLavorati = FunzioniNumeriche.AggiungiValore(campo.GiorniLavorati, item.Cedolino.GiorniLavorati);
                        campo.OreCig = FunzioniNumeriche.AggiungiValore(campo.OreCig, item.Cedolino.OreCig);

                        // Paid days are scaled by the part-time percentage and rounded to 2
                        // decimals: 26 days at 60% add 15.60; a null, zero or 100 percentage adds
                        // the days unchanged.
                        if (!FunzioniNumeriche.IsNullOrZero(item.Cedolino.GiorniRetribuiti))
                        {
                            if (!FunzioniNumeriche.IsNullOrZero(item.Cedolino.PercentualePartTime) && item.Cedolino.PercentualePartTime != _percentualeTempoPieno)
                            {
                                campo.GiorniRetribuiti = FunzioniNumeriche.AggiungiValore(campo.GiorniRetribuiti,
                                    Math.Round(item.Cedolino.GiorniRetribuiti.Value * item.Cedolino.PercentualePartTime.Value / 100, 2));
                            }
                            else
                                campo.GiorniRetribuiti = FunzioniNumeriche.AggiungiValore(campo.GiorniRetribuiti, item.Cedolino.GiorniRetribuiti);
                        }

                        // Seasonal workers are counted twice: once in their qualification row
                        // above and once in the per-sex "Di cui stagionali" summary row, which
                        // uses the same headcount increment so an employee is never counted there
                        // more often than in the main row.
                        if (!string.IsNullOrEmpty(item.Rapporto.TipoStagionali))
                        {
                            // The seasonal row is found by its fixed description and sex only; it
                            // carries no qualification or level id, and CIG hours are not added to
                            // it.
                            campo = qualifiche.FirstOrDefault(x => x.DescrizioneQualifica == "Di cui stagionali" && x.Sesso == item.Anagrafica.Sesso);
                            if (campo == null)
                            {
                                campo = new StudiSettoreQualifiche();
                                campo.CodiceQualifica = "STA";
                                campo.DescrizioneQualifica = "Di cui stagionali";
                                campo.Sesso = item.Anagrafica.Sesso;
                                qualifiche.Add(campo);
                            }
                            campo.Dipendenti = FunzioniNumeriche.AggiungiValore(campo.Dipendenti, incrementadipendenti);
                            campo.GiorniLavorati = FunzioniNumeriche.AggiungiValore(campo.GiorniLavorati, item.Cedolino.GiorniLavorati);
                            if (!FunzioniNumeriche.IsNullOrZero(item.Cedolino.GiorniRetribuiti))
                            {
                                if (!FunzioniNumeriche.IsNullOrZero(item.Cedolino.PercentualePartTime) && item.Cedolino.PercentualePartTime != _percentualeTempoPieno)
                                {
                                    campo.GiorniRetribuiti = FunzioniNumeriche.AggiungiValore(campo.GiorniRetribuiti,
                                        Math.Round(item.Cedolino.GiorniRetribuiti.Value * item.Cedolino.PercentualePartTime.Value / 100, 2));
                                }
                                else
                                    campo.GiorniRetribuiti = FunzioniNumeriche.AggiungiValore(campo.GiorniRetribuiti, item.Cedolino.GiorniRetribuiti);
                            }
                        }
                    }
                }
            }
            // Copies the buckets into a new collection for the caller.
            ObservableCollection<StudiSettoreQualifiche> listaqualifiche = new ObservableCollection<StudiSettoreQualifiche>(qualifiche);
            return listaqualifiche;
        }


        /// <summary>
        /// Same grouping as the qualification loader, but keyed by task description
        /// (case-insensitive), level and sex; there is no part-time split and no seasonal row.
        /// </summary>
        public ObservableCollection<StudiSettoreMansioni> CaricaStudiSettoreMansioni(StudiSettore.Model.StudiSettore StudiSettore, StudiSettoreVVM model)
        {
            int _percentualeTempoPieno = 100;
            // The headcount key is still tax code plus qualification and level, not the task, so
            // an employee counted under one task is not counted again under another task with the
            // same qualification and level.
            List<StudiSettoreDipendenti> utilizzati = new();
            ObservableCollection<StudiSettoreMansioni> mansioni = new();
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                var datilista = (from Tced in dbContext.cedolini
                                 where Tced.rapportilavorovarianti.aziendeattivita.aziende.Id == StudiSettore.Azienda.Id
                                 && Tced.cedolinitipi.MeseCompetenza / 100 == StudiSettore.Anno
                                 && (Tced.rapportilavorovarianti.aziendeattivita.TipoPaghe == null || Tced.rapportilavorovarianti.aziendeattivita.TipoPaghe != "D")
                                 select new
                                 {
                                     Cedolino = Tced,
                                     Variante = Tced.rapportilavorovarianti,
                                     Rapporto = Tced.rapportilavorovarianti.rapportilavoro,
                                     Anagrafica = Tced.rapportilavorovarianti.rapportilavoro.anagrafica,
                                     Qualifica = Tced.rapportilavorovarianti.qualifiche,
                                     Livello = Tced.rapportilavorovarianti.livelli
                                 }).ToList();
                foreach (var item in datilista)
                {
                    if ((StudiSettore.Attivita == null) || (item.Variante.IdAziendeAttivita == StudiSettore.Attivita.Id))
                    {
                        // Descriptions are compared in upper case, so "Magazziniere" and
                        // "MAGAZZINIERE" share a bucket; the stored description is the one from
                        // the first pay slip seen.
                        StudiSettoreMansioni campo = mansioni.FirstOrDefault(x => x.Descrizione.ToUpper() == item.Variante.Mansioni.ToUpper() &&
                        x.IdLivello == item.Variante.IdLivello && x.Sesso == item.Anagrafica.Sesso);

                        if (campo == null)
                        {
                            campo = new StudiSettoreMansioni();
                            campo.Descrizione = item.Variante.Mansioni;
                            campo.IdLivello = item.Variante.IdLivello;
                            if (campo.IdLivello.HasValue)
                                campo.Livello = item.Livello.Codice;
                            campo.Sesso = item.Anagrafica.Sesso;
                            mansioni.Add(campo);
                        }
                        int incrementadipendenti = 0;

                        string codfis = item.Anagrafica.CodiceFiscale;
                        int idqualifica = item.Variante.IdQualifica;
                        int? idlivello = item.Variante.IdLivello;
                        if (utilizzati.FirstOrDefault(x => x.CodiceFiscale == codfis && x.IdQualifica == idqualifica && x.IdLivello == idlivello) == null)
                        {
                            incrementadipendenti = 1;
                            utilizzati.Add(new StudiSettoreDipendenti { CodiceFiscale = codfis, IdQualifica = idqualifica, IdLivello = idlivello });
                        }
                        // Totals accumulate the same way as for qualifications, including
                        // part-time scaling of paid days at 2 decimals.
                        campo.Dipendenti = FunzioniNumeriche.AggiungiValore(campo.Dipendenti, incrementadipendenti);
                        campo.GiorniLavorati = FunzioniNumeriche.AggiungiValore(campo.GiorniLavorati, item.Cedolino.GiorniLavorati);
                        campo.OreCig = FunzioniNumeriche.AggiungiValore(campo.OreCig, item.Cedolino.OreCig);

                        if (!FunzioniNumeriche.IsNullOrZero(item.Cedolino.GiorniRetribuiti))
                        {
                            if (!FunzioniNumeriche.IsNullOrZero(item.Cedolino.PercentualePartTime) && item.Cedolino.PercentualePartTime != _percentualeTempoPieno)
                            {
                                campo.GiorniRetribuiti = FunzioniNumeriche.AggiungiValore(campo.GiorniRetribuiti,
                                    Math.Round(item.Cedolino.GiorniRetribuiti.Value * item.Cedolino.PercentualePartTime.Value / 100, 2));
                            }
                            else
                                campo.GiorniRetribuiti = FunzioniNumeriche.AggiungiValore(campo.GiorniRetribuiti, item.Cedolino.GiorniRetribuiti);
                        }
                    }
                }
            }
            ObservableCollection<StudiSettoreMansioni> listamansioni = new ObservableCollection<StudiSettoreMansioni>(mansioni);
            return listamansioni;
        }


        #endregion

        /// <summary>
        /// Computes the ISA employee variables from the year's pay slips: paid days split among
        /// apprentices (A03), part-time or fixed-term staff (A02) and the rest (A01), CIG days
        /// (A12), the age-band percentages E02–E05, and the list of natural-person collaborators.
        /// </summary>
        internal ISA2020 CaricaISA2020(StudiSettoreVVM studiSettoreVVM)
        {
            int _percentualeTempoPieno = 100;
            // Hours in a standard working day, used to turn CIG hours into days: 16 hours give 2
            // days.
            int _oreOrdinarie = 8;

            #region calcolo ISA2020
            ISA2020 isa = new ISA2020();
            isa.ListaCollaboratori = new ObservableCollection<Collaboratore>();

            #region calcolo variabili del modello
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // Same year and company filter as the other loaders, also bringing the pay slip
                // type for the competence month, the activity for its pay type and the contract's
                // weekly hours for part-time conversion.
                var datilista = (from Tced in dbContext.cedolini
                                 where Tced.rapportilavorovarianti.aziendeattivita.aziende.Id == studiSettoreVVM.StudiSettoreCorrente.Azienda.Id
                                 && Tced.cedolinitipi.MeseCompetenza / 100 == studiSettoreVVM.StudiSettoreCorrente.Anno
                                 && (Tced.rapportilavorovarianti.aziendeattivita.TipoPaghe == null || Tced.rapportilavorovarianti.aziendeattivita.TipoPaghe != "D")
                                 select new
                                 {
                                     Cedolino = Tced,
                                     Cedolinitipi = Tced.cedolinitipi,
                                     Variante = Tced.rapportilavorovarianti,
                                     Rapporto = Tced.rapportilavorovarianti.rapportilavoro,
                                     Anagrafica = Tced.rapportilavorovarianti.rapportilavoro.anagrafica,
                                     Qualifica = Tced.rapportilavorovarianti.qualifiche,
                                     Livello = Tced.rapportilavorovarianti.livelli,
                                     Attivita = Tced.rapportilavorovarianti.aziendeattivita,
                                     OreSettimanaliContratto = Tced.rapportilavorovarianti.contratti.OreSettimanali
                                 }).ToList();
                // Accumulators for the age-band percentages; they sum the unscaled paid days of
                // employees only.
                decimal totalegiornilavorati = 0;
                decimal giornimeno29 = 0;
                decimal gironi30a49 = 0;
                decimal giorni50a59 = 0;
                decimal giorni60più = 0;

                foreach (var item in datilista)
                {
                    if ((studiSettoreVVM.StudiSettoreCorrente.Attivita == null) || (item.Variante.IdAziendeAttivita == studiSettoreVVM.StudiSettoreCorrente.Attivita.Id))
                    {
                        // The activity's pay type selects the treatment: "T" and "O" rows add
                        // nothing, "P" rows only register a collaborator, and every other value,
                        // null included, is treated as employee data.
                        switch (item.Attivita.TipoPaghe)
                        {
                            case "D": //CO.CO.PRO
                                break;
                            case "T": //CO.CO.CO.
                                break;
                            case "O": //SOCI LAVORATORI AZIENDE COOPERATIVE
                                break;
                            case "P": //COLLABORATORI PERSONE FISICHE

                                var anagraficacollaboratore = item.Anagrafica;
                                // Collaborators are kept once per tax code, with the name taken
                                // from their first pay slip.
                                var datacollaboratore = isa.ListaCollaboratori.FirstOrDefault(x=> x.CodiceFiscale == anagraficacollaboratore.CodiceFiscale);
                                if (datacollaboratore == null)
                                    isa.ListaCollaboratori.Add(new Collaboratore { CodiceFiscale = anagraficacollaboratore.CodiceFiscale, RagionprineVane = anagraficacollaboratore.RagionprineVane  });
                                break;

                            default: // Personale dipendente

                                decimal giorniretribuiti = 0;
                                if (item.Cedolino.GiorniRetribuiti == null)
                                    item.Cedolino.GiorniRetribuiti = 0;
                                // Part-time days come from hours when weekly hours are known: the
                                // variant's own weekly hours win over the contract's, and (80 paid
                                // + 0 CIG hours) / 20 weekly hours × 6 gives 24.00 days; without
                                // weekly hours the paid days are scaled by the percentage instead.
                                if (!FunzioniNumeriche.IsNullOrZero(item.Cedolino.PercentualePartTime) && item.Cedolino.PercentualePartTime != _percentualeTempoPieno)
                                {
                                    decimal? _orealavorabilisettimanali = item.OreSettimanaliContratto;
                                    if (!FunzioniNumeriche.IsNullOrZero(item.Variante.OreSettimanali))
                                        _orealavorabilisettimanali = item.Variante.OreSettimanali;

                                    if (!FunzioniNumeriche.IsNullOrZero(_orealavorabilisettimanali))
                                        giorniretribuiti = FunzioniNumeriche.Arrotonda((FunzioniNumeriche.ToDecimal(item.Cedolino.OreRetribuite) + FunzioniNumeriche.ToDecimal(item.Cedolino.OreCig))
                                            / FunzioniNumeriche.ToDecimal(_orealavorabilisettimanali) * 6, 2);
                                    else
                                        giorniretribuiti = Math.Round(item.Cedolino.GiorniRetribuiti.Value * item.Cedolino.PercentualePartTime.Value / 100, 2);
                                }
                                else
                                    giorniretribuiti = FunzioniNumeriche.ToDecimal(item.Cedolino.GiorniRetribuiti);

                                // CIG hours are added as days at 8 hours each on top of the paid
                                // days for every employee type.
                                giorniretribuiti = giorniretribuiti + FunzioniNumeriche.ToDecimal(item.Cedolino.OreCig) / _oreOrdinarie;

                                // Insurance qualification "5" routes the days to A03; otherwise a
                                // part-time percentage other than 0 or 100, or a set expected end
                                // date, routes them to A02, and everything else to A01.
                                if (item.Qualifica.QualificaAssicurativa == "5")
                                    isa.A03 += giorniretribuiti;
                                else
                                {
                                    if ((!FunzioniNumeriche.IsNullOrZero(item.Cedolino.PercentualePartTime) && item.Cedolino.PercentualePartTime != _percentualeTempoPieno)
                                        || !FunzioniNumeriche.IsNullOrZero(item.Rapporto.DataTerminePrevista))
                                        isa.A02 += giorniretribuiti;
                                    else
                                        isa.A01 += giorniretribuiti;
                                }

                                // A12 collects CIG days alone, the same figure already included in
                                // the paid days above.
                                isa.A12 += FunzioniNumeriche.ToDecimal(item.Cedolino.OreCig) / _oreOrdinarie;
                                // Age bands weigh the raw paid days, without part-time conversion
                                // or CIG, so the E-percentages use a different base from A01–A03.
                                decimal giorniimportoprincipale = 0;
                                if (item.Cedolino.GiorniRetribuiti != null)
                                    giorniimportoprincipale = item.Cedolino.GiorniRetribuiti.Value;
                                totalegiornilavorati += giorniimportoprincipale;
                                // Age is taken on the first day of the competence month (202303
                                // gives 1 March 2023); the employee's birth date must be set,
                                // since .Value on a null date throws.
                                int eta = GetAnni(item.Anagrafica.DataNascita.Value, new DateTime(item.Cedolinitipi.MeseCompetenza / 100, item.Cedolinitipi.MeseCompetenza % 100, 1));
                                // Bands are up to 29, 30–49, 50–59 and 60 or more completed years.
                                if (eta <= 29)
                                    giornimeno29 += giorniimportoprincipale;
                                else if (eta <= 49)
                                    gironi30a49 += giorniimportoprincipale;
                                else if (eta <= 59)
                                    giorni50a59 += giorniimportoprincipale;
                                else
                                    giorni60più += giorniimportoprincipale;
                                break;
                        }
                    }
                }

                //Percentuale di personale dipendente di età inferiore a 30 anni
                //Percentuale di personale dipendente di età compresa tra 30 e 50 anni
                //Percentuale di personale dipendente di età compresa tra 50 e 60 anni

                if (!FunzioniNumeriche.IsNullOrZero(totalegiornilavorati))
                {
                    // Each percentage is truncated toward zero by the int cast: 10 of 30 days
                    // gives 33, so the four values can sum to less than 100.
                    isa.E02 = (int)(giornimeno29 * 100 / totalegiornilavorati);
                    isa.E03 = (int)(gironi30a49 * 100 / totalegiornilavorati);
                    isa.E04 = (int)(giorni50a59 * 100 / totalegiornilavorati);
                    isa.E05 = (int)(giorni60più * 100 / totalegiornilavorati);
                }


            }

            #endregion


            return isa;

            #endregion
        }

        /// <summary>
        /// Completed years between the two dates: the year difference minus one, plus one once the
        /// birthday has been reached. Born 15 June 1990, on 1 June 2020 gives 2020 − 1990 − 1 + 0 =
        /// 29; on 15 June 2020 the day check passes and it gives 30.
        /// </summary>
        public int GetAnni(DateTime dataNascita, DateTime dataOggi)
        {
            return dataOggi.Year - dataNascita.Year - 1
                + (((dataOggi.Month > dataNascita.Month) ||
                ((dataOggi.Month == dataNascita.Month) && (dataOggi.Day >= dataNascita.Day))) ? 1 : 0);
            
        }


        /// <summary>
        /// Builds one row per apprentice relationship with monthly costs for the selected month
        /// range, totals for pay, contributions and TFR, and a reduced cost lowered in proportion
        /// to the apprenticeship quarters still ahead.
        /// </summary>
        public ObservableCollection<StudiSettoreApprendisti> CaricaStudiSettoreApprendisti(StudiSettore.Model.StudiSettore StudiSettore, StudiSettoreVVM model)
        {
            // Holds the year's revaluation coefficients, read below by month number.
            DatiVariabili dativariabili = new LibreriaPaghe.DatiVariabili(StudiSettore.Anno, 12);

            var listacomuni = RicercaComuneProvider.ListaComuni;
            var listaprovince = RicercaComuneProvider.ListaProvince;
            var listaregioni = RicercaComuneProvider.ListaRegioni;

            ObservableCollection<StudiSettoreApprendisti> apprendisti = new();
            #region calcolo variabili del modello

            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // Apprentice variants (insurance qualification "5") of the company hired by the
                // end of the year, whose variant and whose relationship do not end before the
                // year; pay type "D" is left out. Rows are ordered by hiring number in memory,
                // after ToList.
                var apprendistilista = (from Trlv in dbContext.rapportilavorovarianti
                                        join Trl in dbContext.rapportilavoro on Trlv.IdRapportoLavoro equals Trl.Id
                                        where Trlv.aziendeattivita.aziende.Id == StudiSettore.Azienda.Id
                                        && (Trlv.qualifiche.QualificaAssicurativa == "5" && Trl.DataAssunzione.Year <= StudiSettore.Anno)
                                        && (Trlv.DataFine == null || Trlv.DataFine.Value.Year >= StudiSettore.Anno)
                                        && (Trl.DataLicenziamento == null || Trl.DataLicenziamento.Value.Year >= StudiSettore.Anno)
                                        && (Trlv.aziendeattivita.TipoPaghe == null || Trlv.aziendeattivita.TipoPaghe != "D")
                                        select new
                                        {
                                            IdRapportoLavoro = Trl.Id,
                                            IdRapportoLavoroVarianti = Trlv.Id,
                                            IdAziendeAttivita = Trlv.IdAziendeAttivita,
                                            ProgressivoAssunzione = Trl.ProgressivoAssunzione,
                                            RagionprineVane = Trl.anagrafica.RagionprineVane,
                                            Sesso = Trl.anagrafica.Sesso,
                                            DataNascita = Trl.anagrafica.DataNascita,
                                            PosizioneInail = Trlv.IdPosizioneInail,
                                            PercentualeEsenzioneInail = Trlv.qualifiche.PercentualeEsenzioneInail,
                                            Qualifica = Trlv.qualifiche,
                                            TipoPaghe = Trlv.aziendeattivita.TipoPaghe,
                                            PosizInailAnno = (from z in Trlv.aziendeinailposizioni.aziendeinailposizionianno where z.Anno == StudiSettore.Anno select z).FirstOrDefault(),
                                            AziendeAttivitaDatiAnnuali = (from z in Trlv.aziendeattivita.aziendeattivitadatiannuali where z.Anno == StudiSettore.Anno select z).FirstOrDefault(),
                                            DatiAnnuali = (from z in Trl.rapportilavorodatiannuali where z.Anno == StudiSettore.Anno select z).FirstOrDefault(),
                                            DataTermine = Trl.DataTerminePrevista,
                                            TipologiaAssunzione = Trlv.TipologiaLavorazione,
                                            swDisabile = Trl.anagrafica.swInabile,
                                            DataAssunzione = Trl.DataAssunzione,
                                            DataLicenziamento = Trl.DataLicenziamento,
                                            DataFineAttivita = Trlv.DataFine,
                                            ComuneSede = (Trlv.aziendeattivita.aziendesedi != null) ? Trlv.aziendeattivita.aziendesedi.anagrafica.ComuneLegale :
                                                Trlv.aziendeattivita.aziende.anagrafica.ComuneLegale,
                                            Apprendistato= Trlv.apprendistato,
                                            MesiPrecedenti= Trlv.MesiApprendistatoPrecedenti
                                        }).ToList().OrderBy(x => x.ProgressivoAssunzione);

                foreach (var recordrlv in apprendistilista)
                {
                    // Pay slips of this variant between DalMese and AlMese in ascending month
                    // order, with type, footer and institution rows loaded eagerly; a variant with
                    // no pay slips in the range produces no apprentice row.
                    var dativariabili1 = dbContext.cedolini.Include("cedolinitipi").Include("cedolinipiede").Include("cedolinienti")
                        .Where(z=> z.IdRapportoLavoroVarianti == recordrlv.IdRapportoLavoroVarianti
                        && z.cedolinitipi.MeseCompetenza >= StudiSettore.DalMese
                        && z.cedolinitipi.MeseCompetenza <= StudiSettore.AlMese).OrderBy(x => x.cedolinitipi.MeseCompetenza).ToList();

                    foreach(var recordcedolino in dativariabili1)
                    {
                        // Progress text shown to the caller while each pay slip is processed.
                        model.Riga = recordrlv.ProgressivoAssunzione + " " + recordrlv.RagionprineVane;

                        // Rows are keyed by employment relationship, so several variants of the
                        // same relationship merge into one apprentice and only the first variant
                        // seen sets the header fields.
                        StudiSettoreApprendisti apprendista = apprendisti.FirstOrDefault(z => z.IdRapportoLavoro == recordrlv.IdRapportoLavoro);
                        
                        if (apprendista == null)
                        {
                            apprendista = new();
                            apprendista.IdRapportoLavoro = recordrlv.IdRapportoLavoro;
                            apprendista.ProgressivoAssunzione = recordrlv.ProgressivoAssunzione;
                            apprendista.RagionprineVane = recordrlv.RagionprineVane;
                            apprendista.DataAssunzione= recordrlv.DataAssunzione;
                            // A termination date in the year overrides a variant end date in the
                            // same year, because it is assigned second.
                            if (recordrlv.DataFineAttivita !=null && recordrlv.DataFineAttivita.Value.Year == StudiSettore.Anno)
                                apprendista.DataFineApprendistato=recordrlv.DataFineAttivita;
                            if (recordrlv.DataLicenziamento != null && recordrlv.DataLicenziamento.Value.Year == StudiSettore.Anno)
                                apprendista.DataFineApprendistato = recordrlv.DataLicenziamento;
                            if (recordrlv.MesiPrecedenti.HasValue)
                                apprendista.MesiPrecedenti=recordrlv.MesiPrecedenti.Value;
                            if (recordrlv.Apprendistato != null)
                            {
                                // The planned length comes from the first listed start-date entry
                                // of the apprenticeship type that begins on or before the hiring
                                // date.
                                var decorrenza = recordrlv.Apprendistato.apprendistatodecorrenze.FirstOrDefault(x => x.Decorrenza <= recordrlv.DataAssunzione);
                                if (decorrenza != null)
                                    apprendista.MesiTotali = decorrenza.Durata;
                            }
                            // An accrual-based revaluation applies only with a non-zero company
                            // accrual for the year, a pay type other than "P", and no termination
                            // before 15 January of the year.
                            if (recordrlv.DatiAnnuali != null && !FunzioniNumeriche.IsNullOrZero(recordrlv.DatiAnnuali.AccantonamentoAzienda) && (recordrlv.TipoPaghe == null || recordrlv.TipoPaghe != "P"))
                            {
                                if (FunzioniNumeriche.IsNullOrZero(recordrlv.DataLicenziamento) || recordrlv.DataLicenziamento >= new DateTime(StudiSettore.Anno, 1, 15))
                                {

                                    // The apprentice is added to the list only after this block,
                                    // so this lookup always finds nothing. The revaluation is
                                    // worked out once per employment relationship, on bridator first
                                    // pay slip.
                                    if (apprendisti.FirstOrDefault(x => x.IdRapportoLavoro == recordrlv.IdRapportoLavoro) == null)
                                    {
                                        // The revaluation month is December, or the termination
                                        // month counted only if left on or after the 15th: a
                                        // termination on 10 March gives 2, and one on 5 January
                                        // gives 0, which skips the revaluation.
                                        int meserivalutazione = 12;
                                        if (!FunzioniNumeriche.IsNullOrZero(recordrlv.DataLicenziamento) && recordrlv.DataLicenziamento.Value.Year == StudiSettore.Anno)
                                        {
                                            meserivalutazione = recordrlv.DataLicenziamento.Value.Month;
                                            if (recordrlv.DataLicenziamento.Value.Day < 15)
                                                meserivalutazione--;

                                        }

                                        if (meserivalutazione > 0)
                                        {
                                            // Revaluation is the accrual times the coefficient
                                            // minus one, rounded to 2 decimals: 1000.00 with a
                                            // coefficient of 1.02 gives 20.00.
                                            apprendista.Rivalutazione = Math.Round(recordrlv.DatiAnnuali.AccantonamentoAzienda.Value
                                                * (dativariabili.CoefficientiRivalutazione[meserivalutazione] - 1), 2);
                                        }

                                    }

                                }
                            }
                            apprendisti.Add(apprendista);

                        }
                        // Monthly rows are keyed by qualification and competence month, so a
                        // qualification change inside a month yields two rows for that month.
                        StudiSettoreMese mese = apprendista.ListaCedolini.FirstOrDefault(z => z.IdQualifica == recordrlv.Qualifica.Id && z.Mese== recordcedolino.cedolinitipi.MeseCompetenza);
                        if (mese == null)
                        {
                            mese= new StudiSettoreMese();
                            mese.IdQualifica = recordrlv.Qualifica.Id;
                            mese.Qualifica= recordrlv.Qualifica.Codice;
                            mese.Mese = recordcedolino.cedolinitipi.MeseCompetenza;
                            apprendista.ListaCedolini.Add(mese);
                        }
                        // Gross pay and fund contributions are the sums of this pay slip's footer
                        // rows.
                        mese.Retribuzione= FunzioniNumeriche.AggiungiValore(mese.Retribuzione, recordcedolino.cedolinipiede.Select(z1 => z1.CompetenzeLorde).Sum());
                        mese.CtrFondi = FunzioniNumeriche.AggiungiValore(mese.CtrFondi, recordcedolino.cedolinipiede.Select(z1 => z1.FondiContributiAzienda).Sum());

                        // INPS cost adds the INPS and renewal contributions, then subtracts the
                        // employee share of type "I" institutions and the four INPS reductions on
                        // the footer.
                        mese.CtrInps = FunzioniNumeriche.AggiungiValore(mese.CtrInps, recordcedolino.cedolinipiede.Select(z1 => z1.ContributoInps).Sum());
                        mese.CtrInps = FunzioniNumeriche.AggiungiValore(mese.CtrInps, recordcedolino.cedolinipiede.Select(z1 => z1.ContributoRinnovo).Sum());
                        mese.CtrInps = FunzioniNumeriche.SottraiValore(mese.CtrInps, recordcedolino.cedolinienti.Where(z1=> z1.Tipo=="I").Select(z1 => z1.ContributoDipendente1).Sum());
                        mese.CtrInps = FunzioniNumeriche.SottraiValore(mese.CtrInps, recordcedolino.cedolinipiede.Select(z1 => z1.RiduzioneInpsDl203Fondo).Sum());
                        mese.CtrInps = FunzioniNumeriche.SottraiValore(mese.CtrInps, recordcedolino.cedolinipiede.Select(z1 => z1.RiduzioneInpsDl203Tesoreria).Sum());
                        mese.CtrInps = FunzioniNumeriche.SottraiValore(mese.CtrInps, recordcedolino.cedolinipiede.Select(z1 => z1.RiduzioneInpsTfrFondo).Sum());
                        mese.CtrInps = FunzioniNumeriche.SottraiValore(mese.CtrInps, recordcedolino.cedolinipiede.Select(z1 => z1.RiduzioneInpsTfrTesoreria).Sum());

                        // Type "E" institutions add their first company contribution, while type
                        // "A" institutions add all three company contributions.
                        mese.CtrEdili = FunzioniNumeriche.AggiungiValore(mese.CtrEdili, recordcedolino.cedolinienti.Where(z1 => z1.Tipo == "E").Select(z1 => z1.ContributoAzienda1).Sum());

                        mese.CtrAltri = FunzioniNumeriche.AggiungiValore(mese.CtrAltri, recordcedolino.cedolinienti.Where(z1 => z1.Tipo == "A").Select(z1 => z1.ContributoAzienda1).Sum());
                        mese.CtrAltri = FunzioniNumeriche.AggiungiValore(mese.CtrAltri, recordcedolino.cedolinienti.Where(z1 => z1.Tipo == "A").Select(z1 => z1.ContributoAzienda2).Sum());
                        mese.CtrAltri = FunzioniNumeriche.AggiungiValore(mese.CtrAltri, recordcedolino.cedolinienti.Where(z1 => z1.Tipo == "A").Select(z1 => z1.ContributoAzienda3).Sum());

                        mese.CtrEntiBilaterali = FunzioniNumeriche.AggiungiValore(mese.CtrEntiBilaterali, recordcedolino.cedolinipiede.Select(z1 => z1.EntiBilateraliContributiAzienda).Sum());

                        // A non-zero TFR revaluation on the pay slip replaces the value computed
                        // above, so the last such pay slip in month order decides it.
                        decimal? rivalutazionetfr = recordcedolino.cedolinitfr.Select(z1 => z1.RivalutazioneAnnoLorda).Sum();
                        if (!FunzioniNumeriche.IsNullOrZero(rivalutazionetfr))
                            apprendista.Rivalutazione = rivalutazionetfr;
                        // TFR cost is the company and fund accruals minus the IVS contributions
                        // charged on TFR, for both company and fund.
                        mese.CtrTFR = FunzioniNumeriche.AggiungiValore(mese.CtrTFR, recordcedolino.cedolinipiede.Select(z1 => z1.AccantonamentoTfrAzienda).Sum());
                        mese.CtrTFR = FunzioniNumeriche.AggiungiValore(mese.CtrTFR, recordcedolino.cedolinipiede.Select(z1 => z1.AccantonamentoTfrFondo).Sum());
                        mese.CtrTFR = FunzioniNumeriche.SottraiValore(mese.CtrTFR, recordcedolino.cedolinipiede.Select(z1 => z1.ContributoIvsTfrAzienda).Sum());
                        mese.CtrTFR = FunzioniNumeriche.SottraiValore(mese.CtrTFR, recordcedolino.cedolinipiede.Select(z1 => z1.ContributoIvsTfrFondo).Sum());
                        
                        // Totals are rebuilt from all monthly rows after each pay slip, so after
                        // the last one they cover the whole range; TFR is kept out of Contributi
                        // and enters the cost through Tfr, which also carries the revaluation.
                        decimal? contributiapprendista = null;
                        contributiapprendista=FunzioniNumeriche.AggiungiValore(contributiapprendista, apprendista.ListaCedolini.Select(z1 => z1.CtrInps).Sum());
                        contributiapprendista = FunzioniNumeriche.AggiungiValore(contributiapprendista, apprendista.ListaCedolini.Select(z1 => z1.CtrEdili).Sum());
                        contributiapprendista = FunzioniNumeriche.AggiungiValore(contributiapprendista, apprendista.ListaCedolini.Select(z1 => z1.CtrAltri).Sum());
                        contributiapprendista = FunzioniNumeriche.AggiungiValore(contributiapprendista, apprendista.ListaCedolini.Select(z1 => z1.CtrFondi).Sum());
                        contributiapprendista = FunzioniNumeriche.AggiungiValore(contributiapprendista, apprendista.ListaCedolini.Select(z1 => z1.CtrEntiBilaterali).Sum());
                        apprendista.Retribuzioni = apprendista.ListaCedolini.Select(z1 => z1.Retribuzione).Sum();
                        apprendista.Contributi = contributiapprendista;
                        apprendista.Tfr = FunzioniNumeriche.AggiungiValore(apprendista.Rivalutazione, apprendista.ListaCedolini.Select(z1 => z1.CtrTFR).Sum());
                        // Employee cost = pay + contributions + TFR.
                        apprendista.CostoDipendente= FunzioniNumeriche.AggiungiValore(apprendista.Retribuzioni, apprendista.Contributi);
                        apprendista.CostoDipendente= FunzioniNumeriche.AggiungiValore(apprendista.CostoDipendente, apprendista.Tfr);
                    }
                }

                // Year-end dates of the current and previous year bound the months counted before
                // and up to the end of the year.
                DateTime filtro = new DateTime(StudiSettore.Anno, 12, 31);
                DateTime filtroprec = new DateTime(StudiSettore.Anno-1, 12, 31);
                foreach(var apprendista in apprendisti)
                {
                    apprendista.CostoRidotto = apprendista.CostoDipendente;
                    // Without a known planned length the reduced cost stays equal to the full
                    // cost.
                    if (apprendista.MesiTotali!=0)
                    {
                        DateTime fineperiodo = filtro;
                        DateTime decorrenza = apprendista.DataAssunzione;
                        // Months served in earlier apprenticeships move the start back: 6 months
                        // before a 1 October 2021 hiring gives 1 April 2021.
                        if (apprendista.MesiPrecedenti != 0)

                            decorrenza =decorrenza.AddMonths(apprendista.MesiPrecedenti*-1);
                        int mesiinseriti = 0;
                        int mesilavorati=0;
                        // Months elapsed count whole months inclusive, one less when the start is
                        // not on day 1. Start 10 March 2019 in year 2020: to the end of 2019 gives
                        // 12 − 3 + 1 = 10, minus 1 = 9; to the end of 2020 gives 10 + 12 − 1 = 21.
                        if (decorrenza < filtroprec)
                        {
                            mesiinseriti = filtroprec.Month - decorrenza.Month + 1;
                            mesiinseriti += (filtroprec.Year - decorrenza.Year) * 12;
                            if (decorrenza.Day != 1)
                                mesiinseriti--;

                        }
                        // An apprenticeship or relationship ending inside the year stops the month
                        // count at that date instead of 31 December.
                        if (apprendista.DataFineApprendistato!=null && apprendista.DataFineApprendistato<fineperiodo)
                            fineperiodo = apprendista.DataFineApprendistato.Value;
                        if (decorrenza < fineperiodo)
                        {
                            mesilavorati = fineperiodo.Month - decorrenza.Month + 1;
                            mesilavorati += (fineperiodo.Year - decorrenza.Year) * 12;
                            if (decorrenza.Day != 1)
                                mesilavorati--;

                        }
                        // Whole quarters, truncated: with 36 planned months, 9 months before and
                        // 21 months to the end give 12, 3 and 7 quarters.
                        int trimestriprevisti = (int)apprendista.MesiTotali / 3;
                        int trimestriprecedenti = (int)mesiinseriti / 3;
                        int trimestrilavorati = (int)mesilavorati / 3;
                        // Averages the share of quarters remaining at the start and at the end of
                        // the year and takes 30% of it: ((12−3)/12 + (12−7)/12) / 2 × 30 = (0.75 +
                        // 0.4167) / 2 × 30 = 17.5, so the cost is cut by 17.5%.
                        decimal percentuale = ((decimal)(trimestriprevisti-trimestriprecedenti)/(decimal)trimestriprevisti);
                        percentuale += ((decimal)(trimestriprevisti - trimestrilavorati) / (decimal)trimestriprevisti);

                        percentuale = percentuale/2*30;

                        // The reduction is rounded to 2 decimals before being subtracted from the
                        // full cost.
                        decimal decrementa = Math.Round(apprendista.CostoDipendente.Value * percentuale / 100, 2);
                        apprendista.CostoRidotto = apprendista.CostoDipendente - decrementa;
                    }
                }


            }
            #endregion

            ObservableCollection<StudiSettoreApprendisti> listaapprendisti = new ObservableCollection<StudiSettoreApprendisti>(apprendisti);
            return listaapprendisti;

        }

        /// <summary>
        /// Groups the year's pay slips by cost centre, including a bucket for pay slips with no
        /// cost centre, counting employees by contract type (fixed-term or open-ended) and schedule
        /// (part-time or full-time); the view model argument is not read.
        /// </summary>
        internal ObservableCollection<StudiSettoreCentriCosto> CaricaStudiSettoreCentriCosto(StudiSettore.Model.StudiSettore StudiSettore, StudiSettoreVVM studiSettoreVVM)
        {
            // Tax codes already counted across all cost centres, so an employee adds to the
            // headcounts only in the centre of the first pay slip met for them.
            List<string> utilizzati = new();
            ObservableCollection<StudiSettoreCentriCosto> centricosto = new();
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                var datilista = (from Tced in dbContext.cedolini
                                 where Tced.rapportilavorovarianti.aziendeattivita.aziende.Id == StudiSettore.Azienda.Id
                                 && Tced.cedolinitipi.MeseCompetenza / 100 == StudiSettore.Anno
                                 && (Tced.rapportilavorovarianti.aziendeattivita.TipoPaghe == null || Tced.rapportilavorovarianti.aziendeattivita.TipoPaghe != "D")
                                 select new
                                 {
                                     Cedolino = Tced,
                                     Variante = Tced.rapportilavorovarianti,
                                     Rapporto = Tced.rapportilavorovarianti.rapportilavoro,
                                     Anagrafica = Tced.rapportilavorovarianti.rapportilavoro.anagrafica,
                                     Qualifica = Tced.rapportilavorovarianti.qualifiche,
                                     Livello = Tced.rapportilavorovarianti.livelli
                                 }).ToList();
                foreach (var item in datilista)
                {
                    if ((StudiSettore.Attivita == null) || (item.Variante.IdAziendeAttivita == StudiSettore.Attivita.Id))
                    {
                        StudiSettoreCentriCosto campo = centricosto.FirstOrDefault(x => x.IdCentroCosto == item.Cedolino.IdCentroCosto);

                        if (campo == null)
                        {
                            campo = new StudiSettoreCentriCosto();
                            // The description is read through the navigation only when the pay
                            // slip has a cost centre id; the no-centre bucket has none.
                            campo.IdCentroCosto = item.Cedolino.IdCentroCosto;
                            if (campo.IdCentroCosto.HasValue)
                                campo.DescrizioneCentroCosto = item.Cedolino.centricosto.Descrizione;
                            centricosto.Add(campo);
                        }
                        // Every headcount below adds this same increment, so all type counts of an
                        // employee are set by that first pay slip alone.
                        int incrementadipendenti = 0;
                        if (utilizzati.IndexOf(item.Anagrafica.CodiceFiscale) < 0)
                        {
                            incrementadipendenti = 1;
                            utilizzati.Add(item.Anagrafica.CodiceFiscale);
                        }
                        campo.Dipendenti = FunzioniNumeriche.AggiungiValore(campo.Dipendenti, incrementadipendenti);
                        campo.GiorniRetribuiti = FunzioniNumeriche.AggiungiValore(campo.GiorniRetribuiti, item.Cedolino.GiorniRetribuiti);
                        bool tempodeterminato = false;
                        bool tempoparziale = false;
                        // A variant is fixed-term when its UniLav type starts with "A.02", or when
                        // the relationship has an expected end date, is not an apprentice
                        // (insurance qualification "5") and is not marked seasonal "S".
                        if ((item.Variante.TipologiaUnilav != null) && (item.Variante.TipologiaUnilav.Substring(0, 4) == "A.02"))
                            tempodeterminato = true;
                        if (!FunzioniNumeriche.IsNullOrZero(item.Rapporto.DataTerminePrevista) && item.Qualifica.QualificaAssicurativa != "5" && item.Rapporto.TipoStagionali != "S")
                            tempodeterminato = true;
                        // Any non-zero part-time hours on the variant make it part-time.
                        if (!FunzioniNumeriche.IsNullOrZero(item.Variante.OrePartTime))
                            tempoparziale = true;
                        if (tempodeterminato)
                        {
                            // Paid days are tracked separately only for fixed-term staff;
                            // open-ended staff add to the headcount only.
                            campo.TempoDeterminato = FunzioniNumeriche.AggiungiValore(campo.TempoDeterminato, incrementadipendenti);
                            campo.GiorniTempoDeterminato = FunzioniNumeriche.AggiungiValore(campo.GiorniTempoDeterminato, item.Cedolino.GiorniRetribuiti);
                        }
                        else
                        {
                            campo.TempoIndeterminato = FunzioniNumeriche.AggiungiValore(campo.TempoIndeterminato, incrementadipendenti);
                        }
                        if (tempoparziale)
                            campo.TempoParziale = FunzioniNumeriche.AggiungiValore(campo.TempoParziale, incrementadipendenti);
                        else
                            campo.TempoPieno = FunzioniNumeriche.AggiungiValore(campo.TempoPieno, incrementadipendenti);
                    }
                }
            }
            // Copies the buckets into a new collection for the caller.
            ObservableCollection<StudiSettoreCentriCosto> listacentri = new ObservableCollection<StudiSettoreCentriCosto>(centricosto);
            return listacentri;
        }

        
    }
}
