/*
 * Fills a Maxideduzione record with workforce figures for one company, taken from employment
 * variants and their ordinary pay slips. A first pass over the given year counts, weighted by
 * part-time percentage, the people still employed after 31 December, in total and for those
 * flagged swTI. A second pass over the preceding year adds up part-time-weighted days for each
 * person and divides them by the days in that year, giving average headcounts. Both passes group
 * rows by ProgressivoAssunzione into ElencoMaxideduzione entries. The year parameter is
 * decremented between the passes, and the second query reads it, so the order of the steps
 * matters.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.Intrinsics.X86;

using Irap.DataAccess;
using Irap.Model;
using Libreria;
using Libreria.DataAccess;
using Libreria.DataContext;
using Libreria.Model;
using Main.ViewModel;
using Microsoft.EntityFrameworkCore;

namespace Irap.DataAccess
{
    public partial class IrapProvider: ZENRELORModel
    {
        /// <summary>
        /// Writes its results into dato and returns nothing; the four output fields are zeroed
        /// first, so a repeated call overwrites earlier figures instead of adding to them.
        /// </summary>
        internal void CaricaDatiOccupazionaliMaxideduzione(int idazienda, int annooccupazione, Model.Maxideduzione dato)
        {
            // Percentage that counts as full time: a slip with a null percentage or exactly 100
            // contributes its days unscaled.
            int PesoPartTime = 100;

            dato.NumeroTIFineAnno = 0;
            dato.MediaTIAnno = 0;
            dato.NumeroTOTFineAnno = 0;
            dato.MediaTOTAnno = 0;

            //Lista dei progressivi assunzione
            ObservableCollection<ElencoMaxideduzione> elencoProgressivi = new ObservableCollection<ElencoMaxideduzione>();

            //Seleziona i contratti del periodo selezionato
            DateTime datainizio = new DateTime(annooccupazione, 1, 1);
            DateTime datafine = new DateTime(annooccupazione, 12, 31);

            //Creazione elenco dei progressivi per l'anno selezionato
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {

                // The query joins several navigation properties and filters slips in a subquery,
                // so the command timeout is raised to 120 seconds.
                dbContext.Database.SetCommandTimeout(TimeSpan.FromSeconds(120));

                // Keeps variants of relationships that overlap the year: hired on or before 31
                // December, and either never terminated or terminated on or after 1 January.
                // Variants whose activity has TipoPaghe P, D, T, O or R are excluded. Cedolini
                // keeps only slips of Tipo "O" whose MeseCompetenza, in yyyymm form, falls in the
                // year (for example 202403 / 100 = 2024), sorted by month.
                var recordsrlv =
                 from Trlv
                 in dbContext.rapportilavorovarianti
                 join Trl
                 in dbContext.rapportilavoro
                 on Trlv.IdRapportoLavoro equals Trl.Id
                 where Trlv.aziendeattivita.aziende.Id == idazienda //Filtra per l'azienda selezionata
                       && Trl.DataAssunzione <= datafine //L'intervallo di ricerca è compreso nella decorrenza e nella variazione
                       && (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datainizio)
                       && Trlv.aziendeattivita.TipoPaghe != "P" && Trlv.aziendeattivita.TipoPaghe != "D" && Trlv.aziendeattivita.TipoPaghe != "T" && Trlv.aziendeattivita.TipoPaghe != "O" && Trlv.aziendeattivita.TipoPaghe != "R"
                 select new
                 {
                     // ComuneSede takes the municipality of the activity's site when one is set,
                     // otherwise that of the company.
                     IdRapportoLavoro = Trl.Id,
                     IdRapportoLavoroVarianti = Trlv.Id,
                     IdAziendeAttivita = Trlv.IdAziendeAttivita,

                     Decorrenza = Trlv.Decorrenza,
                     DataFine = Trlv.DataFine,

                     ProgressivoAssunzione = Trl.ProgressivoAssunzione,
                     RagionprineVane = Trl.anagrafica.RagionprineVane,                    
                     Sesso = Trl.anagrafica.Sesso,
                     DataNascita = Trl.anagrafica.DataNascita,
                     PercentualeEsenzioneInail = Trlv.qualifiche.PercentualeEsenzioneInail,
                     Qualifica = Trlv.qualifiche,
                     TipoPaghe = Trlv.aziendeattivita.TipoPaghe,
                     DataTermine = Trl.DataTerminePrevista,
                     TipologiaAssunzione = Trlv.TipologiaUnilav,
                     swDisabile = Trl.anagrafica.swInabile,
                     DataAssunzione = Trl.DataAssunzione,
                     DataLicenziamento = Trl.DataLicenziamento,
                     ComuneSede = Trlv.aziendeattivita.aziendesedi != null ? Trlv.aziendeattivita.aziendesedi.anagrafica.ComuneLegale : Trlv.aziendeattivita.aziende.anagrafica.ComuneLegale,

                     //Acquisisco il TD che per l'Istat è un avviamento
                     Contratto = Trlv.contratti,
                     swSvantaggiatoDlgs21623 = Trl.swSvantaggiatoDlgs21623,
                     EnteInps = Trlv.aziendeattivita.aziendeattivitaenti.FirstOrDefault(x => x.aziendeenti.TipoEnte == 1215).aziendeenti,

                     //inserimento aggancio ai cedolini
                     Cedolini = Trlv.cedolini.Where(Tced => (Tced.cedolinitipi.MeseCompetenza / 100 == annooccupazione
                         && Tced.cedolinitipi.Tipo == "O")).OrderBy(Tced => Tced.cedolinitipi.MeseCompetenza).Select(Tced=> new {Tced.cedolinitipi.MeseCompetenza, Cedolino = Tced })

                 };

                // ToList runs the query at this point, before annooccupazione is decremented
                // further down. The in-memory sort puts each person's earliest variant first, so
                // the entry is created from that variant. A variant with no matching slips adds
                // nothing, so a person appears in the list only if they have at least one ordinary
                // slip in the year.
                foreach (var recordrlv in recordsrlv.ToList().OrderBy(z=>z.ProgressivoAssunzione).ThenBy(o=>o.Decorrenza))
                    foreach (var Tced in recordrlv.Cedolini)
                    {
                        //Se il progressivo non è già presente lo aggiungo
                        ElencoMaxideduzione cuggino = elencoProgressivi.FirstOrDefault(z => z.Matricola == recordrlv.ProgressivoAssunzione);
                        // One entry per assumption number collects days from all bridator variants and
                        // slips; hire and termination dates come from the first record seen.
                        if (cuggino == null)
                        {
                            cuggino = new ElencoMaxideduzione();

                            cuggino.Matricola = recordrlv.ProgressivoAssunzione;
                            cuggino.Dipendente = recordrlv.RagionprineVane;
                            cuggino.DataAssunzione = recordrlv.DataAssunzione;
                            cuggino.DataLicenziamento = recordrlv.DataLicenziamento;

                            elencoProgressivi.Add(cuggino);
                        }

                        //Assegno i parametri
                        cuggino.swTI = recordrlv.DataTermine.IsNullOrZero() == true && (recordrlv.TipologiaAssunzione != "A.02.00" && recordrlv.TipologiaAssunzione != "A.02.01");
                        // swTI and swSvantaggiato are reassigned for every slip, so each entry
                        // ends up with the values of the last variant processed.
                        cuggino.swSvantaggiato = recordrlv.swSvantaggiatoDlgs21623 == true;

                        //Decorrenza all'interno del meseCompetenza
                        DateTime xinizio = new DateTime(Tced.MeseCompetenza / 100, Tced.MeseCompetenza % 100, 1);
                        // A variant starting after the first of the month counts only from bridator
                        // start date, e.g. a start on 10 March for a March slip gives 10 to 31
                        // March, 22 days.
                        if (recordrlv.Decorrenza > xinizio && recordrlv.Decorrenza <= datafine)
                            xinizio = recordrlv.Decorrenza;

                        // With xinizio on the first of the month this gives the last day of that
                        // month, for example 1 March to 31 March.
                        DateTime xfine = xinizio.AddMonths(1).AddDays(-1);
                        // Shortens the period when the variant ends inside it, for example
                        // DataFine on 20 March gives 1 to 20 March, 20 days.
                        if (recordrlv.DataFine != null && recordrlv.DataFine < xfine && recordrlv.DataFine >= xinizio)
                            xfine = (DateTime)recordrlv.DataFine;

                        //Associo il numero di giorni
                        decimal xgiorni = xfine.Subtract(xinizio).Days + 1;

                        // Scales the days by the slip's part-time percentage, for example 20 days
                        // at 50 become 10; full-time slips leave the days as they are and reset
                        // the percentage to 100.
                        if (Tced.Cedolino.PercentualePartTime != null && Tced.Cedolino.PercentualePartTime != PesoPartTime)
                        {
                            cuggino.PercentualePartTime = (decimal)Tced.Cedolino.PercentualePartTime;
                            xgiorni = xgiorni * cuggino.PercentualePartTime / 100;
                        }
                        else
                            cuggino.PercentualePartTime = 100;

                        // Days build up across all of a person's variants and slips; this first
                        // pass only uses the percentage, while the days are used in the second
                        // pass.
                        cuggino.NumeroGiorni += xgiorni;
                    }

                //Assegnazione media per giorni con filtro di periodo
                foreach(ElencoMaxideduzione z in elencoProgressivi)
                {
                    // Counts only people not terminated by year end; a termination dated exactly
                    // 31 December falls outside, and each person adds their final part-time
                    // fraction, for example 0.75 for 75%.
                    if (z.DataLicenziamento == null || z.DataLicenziamento > datafine)
                    {
                        //Iniziali che non fossero nel primo periodo 
                        if (z.swTI == true)
                            dato.NumeroTIFineAnno = dato.NumeroTIFineAnno + 1 * z.PercentualePartTime / 100;
                    }

                    //Iniziali che non siano licenziate in tutto il periodo
                    if (z.DataLicenziamento == null || z.DataLicenziamento > datafine)
                        dato.NumeroTOTFineAnno = dato.NumeroTOTFineAnno + 1 * z.PercentualePartTime / 100;

                }

                //Pulisco l'elenco progressivi
                annooccupazione = annooccupazione - 1;
                // Starts a new list for the preceding year; annooccupazione has already been
                // decremented, and the second query's slip filter reads that value.
                elencoProgressivi = new ObservableCollection<ElencoMaxideduzione>();

                //Seleziona i contratti del periodo selezionato
                datainizio = new DateTime(annooccupazione, 1, 1);
                datafine = new DateTime(annooccupazione, 12, 31);
                // Number of days in the preceding year, 365 or 366, used as the divisor for the
                // averages computed after the loop.
                int giorni = (datafine - datainizio).Days + 1;

                //Creazione elenco dei progressivi per l'anno selezionato


                var recordsrlv2 =
                from Trlv
                in dbContext.rapportilavorovarianti
                join Trl
                in dbContext.rapportilavoro
                on Trlv.IdRapportoLavoro equals Trl.Id
                where Trlv.aziendeattivita.aziende.Id == idazienda //Filtra per l'azienda selezionata
                      && Trl.DataAssunzione <= datafine //L'intervallo di ricerca è compreso nella decorrenza e nella variazione
                      && (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datainizio)
                      && (Trlv.aziendeattivita.TipoPaghe != "P" && Trlv.aziendeattivita.TipoPaghe != "D" && Trlv.aziendeattivita.TipoPaghe != "T" && Trlv.aziendeattivita.TipoPaghe != "O" && Trlv.aziendeattivita.TipoPaghe != "R")
                select new
                {
                    // Same projection and filters as the first query, now over the preceding
                    // year's dates and slips.
                    IdRapportoLavoro = Trl.Id,
                    IdRapportoLavoroVarianti = Trlv.Id,
                    IdAziendeAttivita = Trlv.IdAziendeAttivita,

                    Decorrenza = Trlv.Decorrenza,
                    DataFine = Trlv.DataFine,

                    ProgressivoAssunzione = Trl.ProgressivoAssunzione,
                    RagionprineVane = Trl.anagrafica.RagionprineVane,
                    Sesso = Trl.anagrafica.Sesso,
                    DataNascita = Trl.anagrafica.DataNascita,
                    PercentualeEsenzioneInail = Trlv.qualifiche.PercentualeEsenzioneInail,
                    Qualifica = Trlv.qualifiche,
                    TipoPaghe = Trlv.aziendeattivita.TipoPaghe,
                    DataTermine = Trl.DataTerminePrevista,
                    TipologiaAssunzione = Trlv.TipologiaUnilav,
                    swDisabile = Trl.anagrafica.swInabile,
                    DataAssunzione = Trl.DataAssunzione,
                    DataLicenziamento = Trl.DataLicenziamento,
                    ComuneSede = Trlv.aziendeattivita.aziendesedi != null ? Trlv.aziendeattivita.aziendesedi.anagrafica.ComuneLegale : Trlv.aziendeattivita.aziende.anagrafica.ComuneLegale,

                    //Acquisisco il TD che per l'Istat è un avviamento
                    Contratto = Trlv.contratti,
                    swSvantaggiatoDlgs21623 = Trl.swSvantaggiatoDlgs21623,
                    EnteInps = Trlv.aziendeattivita.aziendeattivitaenti.FirstOrDefault(x => x.aziendeenti.TipoEnte == 1215).aziendeenti,

                    //inserimendo aggancio ai cedolini
                    Cedolini = Trlv.cedolini.Where(Tced => (Tced.cedolinitipi.MeseCompetenza / 100 == annooccupazione
                        && Tced.cedolinitipi.Tipo == "O")).OrderBy(Tced => Tced.cedolinitipi.MeseCompetenza).Select(Tced=> new {Tced.cedolinitipi.MeseCompetenza, Cedolino = Tced })

                }; foreach (var recordrlv in recordsrlv2.ToList().OrderBy(z=> z.ProgressivoAssunzione).ThenBy(o => o.Decorrenza))
                    foreach (var Tced in recordrlv.Cedolini)
                    {
                        //Se il progressivo non è già presente lo aggiungo
                        ElencoMaxideduzione cuggino = elencoProgressivi.FirstOrDefault(z => z.Matricola == recordrlv.ProgressivoAssunzione);

                        // Same grouping as the first pass: one entry per ProgressivoAssunzione,
                        // with hire and termination dates taken from the earliest variant.
                        if (cuggino == null)
                        {
                            cuggino = new ElencoMaxideduzione();

                            cuggino.Matricola = recordrlv.ProgressivoAssunzione;
                            cuggino.Dipendente = recordrlv.RagionprineVane;
                            cuggino.DataAssunzione = recordrlv.DataAssunzione;
                            cuggino.DataLicenziamento = recordrlv.DataLicenziamento;

                            elencoProgressivi.Add(cuggino);
                        }

                        //Assegno i parametri
                        cuggino.swTI = recordrlv.DataTermine.IsNullOrZero() == true && recordrlv.TipologiaAssunzione != "A.02.00" && recordrlv.TipologiaAssunzione != "A.02.01";

                        //Decorrenza all'interno del meseCompetenza
                        DateTime xinizio = new DateTime(Tced.MeseCompetenza / 100, Tced.MeseCompetenza % 100, 1);
                        // As in the first pass, a variant that starts after the first of the slip
                        // month moves the start of the counted period to its start date.
                        if (recordrlv.Decorrenza > xinizio && recordrlv.Decorrenza <= datafine)
                            xinizio = recordrlv.Decorrenza;

                        // From the first of the month, for example 1 February in a non-leap year,
                        // this gives 28 February, 28 days.
                        DateTime xfine = xinizio.AddMonths(1).AddDays(-1);
                        if (recordrlv.DataFine != null && recordrlv.DataFine < xfine && recordrlv.DataFine >= xinizio)
                            xfine = (DateTime)recordrlv.DataFine;

                        //Associo il numero di giorni
                        decimal xgiorni = xfine.Subtract(xinizio).Days + 1;

                        // There is no else branch here, so a full-time slip keeps any earlier
                        // percentage. This pass only reads NumeroGiorni, so the averages depend on
                        // the scaled days and not on the percentage that is stored.
                        if (Tced.Cedolino.PercentualePartTime != null && Tced.Cedolino.PercentualePartTime != PesoPartTime)
                        {
                            cuggino.PercentualePartTime = (decimal)Tced.Cedolino.PercentualePartTime;
                            xgiorni = xgiorni * cuggino.PercentualePartTime / 100;
                        }

                        // After the loop, each person adds NumeroGiorni / giorni to the totals.
                        // Someone on full time all year adds 365 / 365 = 1. Someone at 50% from
                        // January to June adds 181 × 0.5 / 365 ≈ 0.248. Entries flagged swTI also
                        // add to MediaTIAnno.
                        cuggino.NumeroGiorni += xgiorni;
                    }

                //Assegnazione media per giorni
                foreach (ElencoMaxideduzione z in elencoProgressivi)
                {
                    //Iniziali che non fossero nel primo periodo 
                    if (z.swTI == true)
                        dato.MediaTIAnno = dato.MediaTIAnno + z.NumeroGiorni / giorni;

                    //Iniziali che non siano licenziate in tutto il periodo
                    dato.MediaTOTAnno = dato.MediaTOTAnno + z.NumeroGiorni / giorni;
                }
            }
        }


        

    }
}
