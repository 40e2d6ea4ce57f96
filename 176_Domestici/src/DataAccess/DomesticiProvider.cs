/*
 * Reads companies, activities, work relationships and payslips through LibreriaDBContext and maps
 * them into ObservableCollection model objects for the Domestici screens. Each public method opens
 * its own context in a using block and enumerates its queries before the block ends, so callers
 * get plain model objects. CaricaAziende, CaricaAttivita and CaricaDipendenti narrow the choice
 * step by step: company, activity, worker. CaricaDomesticiContributi and CaricaDomestici take a
 * Domestici filter (Azienda, optional Dipendente, Anno), load relationships with their payslip
 * graph through Include paths, and hand each relationship to the static helpers AggiungiContributi
 * and Certificazione, which only walk those loaded collections.
 */
using Domestici.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.SqlClient;
using Aziende = Domestici.Model.Aziende;

namespace Domestici.DataAccess
{
    /// <summary>
    /// Holds no fields, so instances share nothing and each call works on a fresh context.
    /// </summary>
    public class DomesticiProvider
    {
        /// <summary>
        /// Builds the company list with bridator payroll activities, all materialised before the context
        /// is disposed.
        /// </summary>
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Domestici.Model.Aziende> aziende = new ObservableCollection<Model.Aziende>();
            using (var dbA = new LibreriaDBContext())
            {
                // The anonymous projection brings the anagrafica and the activities filtered on
                // TipoPaghe "D" with each company. There is no filter on aziende itself, so a
                // company with no such activity still appears, with an empty AziendeAttivita list.
                var aziendeRecords = dbA.aziende
                    .Select(azienda => new
                    {
                        azienda,
                        anagrafica = azienda.anagrafica,
                        listaattivita = azienda.aziendeattivita.Where(z => z.TipoPaghe == "D")
                    });

                // Enumerating here runs the query, so the loop must stay inside the using block.
                foreach (var aziendeRecord in aziendeRecords)
                {
                    Aziende recordmodel = new Model.Aziende();
                    recordmodel.Id = aziendeRecord.azienda.Id;
                    recordmodel.Codice = aziendeRecord.azienda.Codice;
                    recordmodel.RagionprineVane = aziendeRecord.anagrafica.RagionprineVane;
                    recordmodel.Cognome = aziendeRecord.anagrafica.Cognome;
                    recordmodel.Nome = aziendeRecord.anagrafica.Nome;
                    // Each company gets its own new list, so activity lists are never shared
                    // between companies.
                    recordmodel.AziendeAttivita = new List<Model.Aziendeattivita>();
                    foreach (var ativ in aziendeRecord.listaattivita)
                    {
                        Model.Aziendeattivita recordattmodel = new Model.Aziendeattivita();
                        recordattmodel.Id = ativ.Id;
                        recordattmodel.Codice = ativ.Codice;
                        recordattmodel.Descrizione = ativ.Descrizione;
                        recordattmodel.TipoPaghe = ativ.TipoPaghe;
                        recordmodel.AziendeAttivita.Add(recordattmodel);
                    }
                    aziende.Add(recordmodel);
                }
            }
            return aziende;
        }

        public ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda)
        {
            ObservableCollection<Domestici.Model.Aziendeattivita> aziendeativ = new ObservableCollection<Domestici.Model.Aziendeattivita>();
            using (var dbA = new LibreriaDBContext())
            {
                // Only Id, Codice and Descrizione are projected, so TipoPaghe stays unset on these
                // objects.
                var aziendeAttivitaRecords = dbA.aziendeattivita
                    .Where(c => c.IdAziende == idazienda)
                    .Select(c => new Aziendeattivita { Id = c.Id, Codice = c.Codice, Descrizione = c.Descrizione });
                foreach (var record in aziendeAttivitaRecords)
                {
                    Aziendeattivita recordmodel = new Aziendeattivita();
                    // Each projected record is handed to CopiaProprieta with a new instance, and
                    // only that new instance is added.
                    Libreria.GestioneDB.CopiaProprieta(record, recordmodel);
                    aziendeativ.Add(recordmodel);
                }
            }
            return aziendeativ;
        }

        public ObservableCollection<Dipendenti> CaricaDipendenti(int idaziendaattivita)
        {
            ObservableCollection<Model.Dipendenti> dipendenti = new ObservableCollection<Dipendenti>();
            using (var dbA = new LibreriaDBContext())
            {
                // An inner join from relationships to their variants. A relationship with more
                // than one variant on the same activity yields one Dipendenti per matching
                // variant. Matricola comes from ProgressivoAssunzione.
                var dipendentiRecords = dbA.rapportilavoro.Join(dbA.rapportilavorovarianti,
                    Trl => Trl.Id, Trlv => Trlv.IdRapportoLavoro, (Trl, Trlv) => new { Trl, Trlv })
                    .Where(h => h.Trlv.IdAziendeAttivita == idaziendaattivita)
                    .Select(h => new Dipendenti
                    {
                        IdRapportoLavoro = h.Trl.Id,
                        Matricola = h.Trl.ProgressivoAssunzione,
                        RagionprineVane = h.Trl.anagrafica.RagionprineVane
                    });

                // The constructor enumerates the query while the context is still open.
                dipendenti = new ObservableCollection<Dipendenti>(dipendentiRecords);
            }
            return dipendenti;
        }


        public ObservableCollection<DomesticiContributi> CaricaDomesticiContributi(Domestici.Model.Domestici domestici)
        {
            ObservableCollection<DomesticiContributi> domesticicontributi = new ObservableCollection<DomesticiContributi>();
            using (var dbA = new LibreriaDBContext())
            {
                // The string Include paths load variants, worker anagrafica, payslips with their
                // types, footers and entity lines. AggiungiContributi reads all of these later in
                // this using block.
                var recordb = dbA.rapportilavoro
                    .Include("rapportilavorovarianti").Include("anagrafica")
                    .Include("rapportilavorovarianti.cedolini").Include("rapportilavorovarianti.cedolini.cedolinitipi")
                    .Include("rapportilavorovarianti.cedolini.cedolinipiede").Include("rapportilavorovarianti.cedolini.cedolinienti");

                // The join with aziende serves only to keep the relationships of the chosen
                // company. ToList materialises them with the included graph.
                var elencorecords = recordb.Join(dbA.aziende,
                    Trl => Trl.IdAzienda, Tazienda => Tazienda.Id, (Trl, Tazienda) => new { Trl, Tazienda })
                    .Where(h => h.Tazienda.Id == domestici.Azienda.Id)
                    .Select(h => h.Trl).ToList();
                // The worker filter runs in memory, on the company's relationships that are
                // already loaded.
                if (domestici.Dipendente != null)
                    elencorecords = elencorecords.Where(z => z.Id == domestici.Dipendente.IdRapportoLavoro).ToList();

                // Every relationship adds to the same collection. Rows are told apart by
                // relationship id, so different workers never merge.
                foreach (var record in elencorecords.ToList<Libreria.Model.rapportilavoro>())
                    AggiungiContributi(domesticicontributi, record, domestici.Anno);
            }
            return domesticicontributi;

        }

        /// <summary>
        /// Adds the relationship's payslips of the contributions year (October of the year before
        /// to September of annocontributi) to the month rows.
        /// </summary>
        internal static void AggiungiContributi(ObservableCollection<DomesticiContributi> domesticicontributi, Libreria.Model.rapportilavoro record, int annocontributi)
        {
            // Payslips of all variants of one relationship go into the same month rows.
            foreach (var recordvocipaga in record.rapportilavorovarianti)
            {
                // Certification months are encoded as yyyymm, so /100 gives the year and
                // %100 the month. The window covers October–December of the previous year
                // plus January–September of the requested year. For example, with Anno
                // 2023, MeseCertificazione 202211 and 202309 are kept, while 202310 and
                // 202209 are not.
                var ele = recordvocipaga.cedolini.Where(z => ((z.cedolinitipi.MeseCertificazione / 100 == annocontributi && z.cedolinitipi.MeseCertificazione % 100 < 10) ||
                                                            (z.cedolinitipi.MeseCertificazione / 100 == annocontributi - 1 && z.cedolinitipi.MeseCertificazione % 100 > 9)))
                    .OrderBy(z => z.cedolinitipi.MeseCompetenza / 100).ThenBy(z => z.cedolinitipi.MeseCompetenza % 100);
                // Sorting by competence year, then month, creates new rows in chronological order
                // of competence.
                foreach (var recordced in ele)
                {
                    // Stays empty if the competence month is outside 1–12, because no case
                    // matches.
                    String trimestre = string.Empty;
                    String anno = (recordced.cedolinitipi.MeseCompetenza / 100).ToString();
                    // For example, MeseCompetenza 202311 gives month 11 and year "2023", so
                    // trimestre is "4/2023".
                    switch (recordced.cedolinitipi.MeseCompetenza % 100)
                    {
                        case 1:
                        case 2:
                        case 3:
                            trimestre = "1/" + anno;
                            break;
                        case 4:
                        case 5:
                        case 6:
                            trimestre = "2/" + anno;
                            break;
                        case 7:
                        case 8:
                        case 9:
                            trimestre = "3/" + anno;
                            break;
                        case 10:
                        case 11:
                        case 12:
                            trimestre = "4/" + anno;
                            break;
                    }
                    // A row is matched on relationship and competence month number only, not year.
                    // Two payslips whose competence months share a number add into one row, and
                    // Trimestre keeps the value from the row's first payslip.
                    DomesticiContributi recdomesticicontributi = domesticicontributi.FirstOrDefault(z => z.IdRapportoLavoro == record.Id && z.Mese == recordced.cedolinitipi.MeseCompetenza % 100);
                    if (recdomesticicontributi == null)
                    {
                        recdomesticicontributi = new DomesticiContributi();
                        recdomesticicontributi.IdRapportoLavoro = record.Id;
                        recdomesticicontributi.NomeDipendente = record.anagrafica.RagionprineVane;
                        recdomesticicontributi.Mese = recordced.cedolinitipi.MeseCompetenza % 100;
                        recdomesticicontributi.Trimestre = trimestre;
                        recdomesticicontributi.DataAssunzione = record.DataAssunzione;
                        recdomesticicontributi.DataCessazione = record.DataLicenziamento;
                        domesticicontributi.Add(recdomesticicontributi);
                    }
                    // Hours and both contribution totals accumulate through AggiungiValore across
                    // all payslips that land on this row.
                    recdomesticicontributi.OreRetribuite = Libreria.FunzioniNumeriche.AggiungiValore(recdomesticicontributi.OreRetribuite, recordced.OreRetribuite);
                    // A payslip may have several entity lines; the company and worker
                    // contributions of each are added.
                    foreach (var recordcontributo in recordced.cedolinienti)
                    {
                        recdomesticicontributi.ContributiAzienda = Libreria.FunzioniNumeriche.AggiungiValore(recdomesticicontributi.ContributiAzienda, recordcontributo.ContributoAzienda1);
                        recdomesticicontributi.ContributiDipendente = Libreria.FunzioniNumeriche.AggiungiValore(recdomesticicontributi.ContributiDipendente, recordcontributo.ContributoDipendente1);
                    }
                    // Recomputed after every payslip, so the total always equals the two running
                    // sums, e.g. 120.50 + 30.25 = 150.75.
                    recdomesticicontributi.ContributiTotali = recdomesticicontributi.ContributiAzienda + recdomesticicontributi.ContributiDipendente;
                };
            }
        }

    

        /// <summary>
        /// The certification of the wages paid in the year: one row for each work relationship of
        /// the company (or of the chosen worker) with payslips certified in Domestici.Anno.
        /// </summary>
        public ObservableCollection<DomesticiCertificazione> CaricaDomestici(Domestici.Model.Domestici domestici)
        {
            ObservableCollection<DomesticiCertificazione> certificazioni = new ObservableCollection<DomesticiCertificazione>();
            using (var dbA = new LibreriaDBContext())
            {
                // The company's anagrafica is read once and reused for every certification.
                Libreria.Model.anagrafica azienda = dbA.aziende.Where(x => x.Id == domestici.Azienda.Id).Select(x => x.anagrafica).FirstOrDefault();
                // cedolinienti is not included here, because the certification reads only payslip
                // types and footers.
                var elencorecords = dbA.rapportilavoro
                    .Include("rapportilavorovarianti").Include("anagrafica")
                    .Include("rapportilavorovarianti.cedolini").Include("rapportilavorovarianti.cedolini.cedolinitipi")
                    .Include("rapportilavorovarianti.cedolini.cedolinipiede")
                    .Where(x => x.IdAzienda == domestici.Azienda.Id).ToList();
                if (domestici.Dipendente != null)
                    elencorecords = elencorecords.Where(z => z.Id == domestici.Dipendente.IdRapportoLavoro).ToList();

                foreach (var record in elencorecords)
                {
                    DomesticiCertificazione certificazione = Certificazione(record, azienda, domestici.Anno);
                    // Relationships with no payslip certified in the requested year produce no
                    // row.
                    if (certificazione != null)
                        certificazioni.Add(certificazione);
                }
            }
            return certificazioni;
        }

        /// <summary>
        /// Sums the taxable, social taxable, worker's contributions and severance pay of the
        /// payslips whose certification month falls in anno; the days for deductions are the
        /// days of the relationship within the year. Null when no payslip falls in the year.
        /// </summary>
        internal static DomesticiCertificazione Certificazione(Libreria.Model.rapportilavoro record, Libreria.Model.anagrafica azienda, int anno)
        {
            // Payslips of every variant are pooled and selected by certification year, not
            // competence year. With anno 2023, MeseCertificazione 202301 is kept and 202212 is
            // not.
            var cedolini = record.rapportilavorovarianti.SelectMany(v => v.cedolini)
                .Where(z => z.cedolinitipi.MeseCertificazione / 100 == anno).ToList();
            if (cedolini.Count == 0)
                return null;

            Libreria.Model.anagrafica dipendente = record.anagrafica;
            // A relationship with no dismissal date gets DateTime.MinValue in DataLicenziamento.
            // The text below therefore tests record.DataLicenziamento, not this field.
            DomesticiCertificazione c = new DomesticiCertificazione
            {
                RagionprineVaneAzienda = azienda.RagionprineVane,
                IndirizzoLegaleAzienda = (azienda.IndirizzoLegale + " " + azienda.NumeroCivicoLegale).Trim(),
                LocalitaLegaleAzienda = azienda.LocalitaLegale,
                CodiceFiscaleAzienda = azienda.CodiceFiscale,
                NomeDipendente = dipendente.RagionprineVane,
                Sesso = dipendente.Sesso,
                LuogoNascita = dipendente.LuogoNascita,
                DataNascita = dipendente.DataNascita,
                DataAssunzione = record.DataAssunzione,
                DataLicenziamento = record.DataLicenziamento ?? DateTime.MinValue,
                IndirizzoLegale = (dipendente.IndirizzoLegale + " " + dipendente.NumeroCivicoLegale).Trim(),
                LocalitaLegale = dipendente.LocalitaLegale,
                CodiceFiscale = dipendente.CodiceFiscale
            };
            // Totals run over every footer of every selected payslip. TFRErogato adds advances,
            // payments on account and final balance together.
            foreach (var piede in cedolini.SelectMany(z => z.cedolinipiede))
            {
                c.ImponibileFiscale = FunzioniNumeriche.AggiungiValore(c.ImponibileFiscale, piede.ImponibileFiscale);
                c.ImponibilprineVane = FunzioniNumeriche.AggiungiValore(c.ImponibilprineVane, piede.ImponibilprineVane);
                c.RitenutprineVani = FunzioniNumeriche.AggiungiValore(c.RitenutprineVani, piede.RitenutprineVani);
                c.TFRErogato = FunzioniNumeriche.AggiungiValore(c.TFRErogato, piede.AnticipiTfr);
                c.TFRErogato = FunzioniNumeriche.AggiungiValore(c.TFRErogato, piede.AccontiTfr);
                c.TFRErogato = FunzioniNumeriche.AggiungiValore(c.TFRErogato, piede.SaldoTfr);
            }

            // The relationship period is clipped to the calendar year. Hired 2023-03-15, not
            // dismissed, anno 2023: inizio is 15 March and fine is 31 December, so
            // GiorniDetrazioni = 291 + 1 = 292.
            DateTime inizio = record.DataAssunzione.Date > new DateTime(anno, 1, 1) ? record.DataAssunzione.Date : new DateTime(anno, 1, 1);
            DateTime fine = record.DataLicenziamento != null && record.DataLicenziamento.Value.Date < new DateTime(anno, 12, 31) ? record.DataLicenziamento.Value.Date : new DateTime(anno, 12, 31);
            // The +1 counts both ends. When dismissal falls before the year starts (e.g.
            // 2022-11-30 for anno 2023), fine precedes inizio and the result is 0. A full leap
            // year gives 366.
            c.GiorniDetrazioni = fine < inizio ? 0 : (fine - inizio).Days + 1;

            // Only "F" selects the feminine wording; any other value, null included, gives the
            // masculine text.
            bool donna = c.Sesso == "F";
            c.Oggetto = "Dichiarazione dei compensi corrisposti nell'anno " + anno + (donna ? " alla lavoratrice domestica" : " al lavoratore domestico");
            c.CorpoRiga1 = "Il datore di lavoro " + c.RagionprineVaneAzienda + ", codice fiscale " + c.CodiceFiscaleAzienda + ",";
            c.CorpoRiga2 = "dichiara che " + (donna ? "alla lavoratrice " : "al lavoratore ") + c.NomeDipendente + ", codice fiscale " + c.CodiceFiscale + ",";
            // The birth date part is left out when DataNascita is null. The address joins street
            // and number with the locality.
            c.CorpoRiga3 = (donna ? "nata a " : "nato a ") + c.LuogoNascita + (c.DataNascita == null ? string.Empty : " il " + c.DataNascita.Value.ToString("dd/MM/yyyy"))
                + ", residente in " + c.IndirizzoLegale + " " + c.LocalitaLegale + ",";
            // The end date appears only for dismissed relationships; the hire date is always
            // printed as dd/MM/yyyy.
            c.CorpoRiga4 = "in servizio dal " + c.DataAssunzione.ToString("dd/MM/yyyy") + (record.DataLicenziamento == null ? string.Empty : " al " + c.DataLicenziamento.ToString("dd/MM/yyyy"))
                + ", sono stati corrisposti nell'anno " + anno + " i compensi indicati di seguito.";
            return c;
        }
    }
}
