/*
 * Reads and updates employment-relationship data, opening a fresh LibreriaDBContext in each method
 * and moving values between database entities and model objects with GestioneDB.CopiaProprieta
 * before saving through GestioneDB.Salvadati. Several methods carry rows from an old relationship
 * id to a new one by cloning each row, resetting its Id to 0 and repointing its foreign key.
 * GetDatiAnf calls GetidEnteInps to choose the INPS body whose allowance rows it loads. GetDatiAnf
 * and AggiornaDatiAnf convert month values between the stored and displayed layouts in opposite
 * directions, so they must stay inverse to each other.
 */
using Controlli;

using System;
using Libreria;
using Libreria.DataContext;
using System.Collections.Generic;
using System.Linq;
using LibreriaPaghe;
using System.Collections.ObjectModel;
using RapportiLavoro.Model;
using LibreriaPDF;
using Microsoft.EntityFrameworkCore;

namespace RapportiLavoro.DataAccess {
    public partial class RapportiLavoroProvider {

        /// <summary>
        /// Writes the given day count onto one variant of the relationship; passing null stores
        /// null and clears any previous value.
        /// </summary>
        internal void AggiornaGiornateAgricole(int id, int? giornateAgricoliUnilav) {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext()) {
                var query = from x in dbcontext.rapportilavorovarianti where x.IdRapportoLavoro == id select x;
                // Only the variant with the latest start date is changed, whatever bridator date; with
                // no variants nothing is updated, though the save still runs.
                Libreria.Model.rapportilavorovarianti Variante = query.OrderByDescending(x => x.Decorrenza).FirstOrDefault();
                if (Variante != null) {
                    Variante.GiornatePrevisteAgricoli = giornateAgricoliUnilav;
                }
                GestioneDB.Salvadati(dbcontext);
            }
        }

        /// <summary>
        /// Returns the extra-info rows of every variant of the relationship, copied into model
        /// objects. The variant is selected alongside each row but never used.
        /// </summary>
        internal ObservableCollection<Rapportilavoroinfoagg> GetArretratiINPS(int idrapporto) {
            ObservableCollection<Rapportilavoroinfoagg> ListaDatiInfo = new ObservableCollection<Rapportilavoroinfoagg>();
            using (LibreriaDBContext dbcontext = new LibreriaDBContext()) {
                var query1 = (from rapportiinfoagg in dbcontext.rapportilavoroinfoagg where rapportiinfoagg.rapportilavorovarianti.IdRapportoLavoro == idrapporto
                              select new { infoagg = rapportiinfoagg, variante = rapportiinfoagg.rapportilavorovarianti }).ToList();
                foreach (var rapportilavino in query1) {
                    Rapportilavoroinfoagg datiinfoagg = new Rapportilavoroinfoagg();
                    GestioneDB.CopiaProprieta(rapportilavino.infoagg, datiinfoagg);
                    ListaDatiInfo.Add(datiinfoagg);
                }
            }
            // Sorting happens in memory on the copied objects: newest AnnoMeseDm first, then
            // newest AnnoMese, then Causale ascending to break ties.
            ObservableCollection<Rapportilavoroinfoagg> firstQuery = new ObservableCollection<Rapportilavoroinfoagg>(from o in ListaDatiInfo
                                                                                                                      orderby o.AnnoMeseDm descending,
                                                                                                                              o.AnnoMese descending,
                                                                                                                              o.Causale
                                                                                                                      select o);
            return firstQuery;
        }
        /// <summary>
        /// Copies the old relationship's rate rows with Situazione "A" onto the new relationship;
        /// the old rows are left in place.
        /// </summary>
        private void ImportaDatiRatei(int idnuovorapporto, int idvecchiorapporto) {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext()) {
                var query = from rapportiratei in dbcontext.rapportilavororatei
                            where rapportiratei.IdRapportoLavoro == idvecchiorapporto && rapportiratei.Situazione == "A"
                            select new {
                                rapportiratei,
                                cedoliniratei = rapportiratei.cedoliniratei
                            };
                foreach (var rappratei in query.ToList()) {
                    Rapportilavororatei DatiRatei = new Rapportilavororatei();
                    GestioneDB.CopiaProprieta(rappratei.rapportiratei, DatiRatei);
                    // ImportoOperato starts from the copied value and has each linked payslip's
                    // ImportoRata added through AggiungiValore, so the copy carries the amount
                    // already paid on the old relationship.
                    foreach (var cedolinoratei in rappratei.cedoliniratei) {
                        DatiRatei.ImportoOperato = DatiRatei.ImportoOperato.AggiungiValore(cedolinoratei.ImportoRata);
                    }
                    Libreria.Model.rapportilavororatei RaptoNew = new Libreria.Model.rapportilavororatei();
                    GestioneDB.CopiaProprieta(DatiRatei, RaptoNew);
                    RaptoNew.IdRapportoLavoro = idnuovorapporto;
                    // Id is reset to 0 so the row is added as a new record instead of reusing the
                    // old key.
                    RaptoNew.Id = 0;
                    dbcontext.Add(RaptoNew);
                    // Each copy is saved on bridator own, so a failure partway leaves earlier copies
                    // already stored.
                    GestioneDB.Salvadati(dbcontext);
                }
            }


        }
        /// <summary>
        /// Returns true only when every contract of the ceding activity is also a contract of the
        /// destination activity. For example, destination contracts {1,2,3} and ceding contracts
        /// {1,4} give false because 4 is missing; a ceding activity with no contracts gives true.
        /// </summary>
        internal Boolean ControllaCongruitaOS(int? idAttivitaCedente, int? idAttivitaDestinazione) {
            Boolean Autorizzato = true;
            List<int> idcontrattocedente = new List<int>();
            using (LibreriaDBContext dbcontext = new LibreriaDBContext()) {
                 // Despite its name, idcontrattocedente holds the destination activity's
                 // contracts. The join keeps only contracts whose activity row exists.
                 idcontrattocedente = (from aziendeattivitacontratti in dbcontext.aziendeattivitacontratti join aziendeattivita in dbcontext.aziendeattivita
                                                on aziendeattivitacontratti.IdAttivita equals aziendeattivita.Id where aziendeattivita.Id == idAttivitaDestinazione select aziendeattivitacontratti.IdContratto).ToList();
                var query2 = from x in dbcontext.aziendeattivitacontratti where x.IdAttivita == idAttivitaCedente select x.IdContratto;
                foreach (var contrattodaccogliere in query2) {
                    // The loop stops at the first ceding contract that is not found, since one
                    // miss is enough to refuse.
                    if (idcontrattocedente.Contains(contrattodaccogliere) == false) {
                        Autorizzato = false;
                        break;
                    }
                }
            }
            return Autorizzato;
        }
        /// <summary>
        /// Clones the gprapportilavoro rows and then the dgpresenze rows of the old relationship
        /// onto the new one, leaving the originals untouched. Each clone is saved as soon as it is
        /// added, so a failure partway leaves the earlier clones stored.
        /// </summary>
        public void AggiornaGPrapportilavoro(int IdRapportoLavoroVecchio, int IdRapportoLavoroNuovo) {

            using (LibreriaDBContext dbcontext = new LibreriaDBContext()) {
                // ToList reads all source rows before any clone is added, so the loop works on a
                // fixed set of rows.
                var ListaGPrapportiLavoro = (from z in dbcontext.gprapportilavoro where z.IdRapportiLavoro == IdRapportoLavoroVecchio select z).ToList();
                foreach (var rapp in ListaGPrapportiLavoro) {
                    Libreria.Model.gprapportilavoro NewGPRapp = new Libreria.Model.gprapportilavoro();
                    GestioneDB.CopiaProprieta(rapp, NewGPRapp);
                    NewGPRapp.IdRapportiLavoro = IdRapportoLavoroNuovo;
                    NewGPRapp.Id = 0;
                    dbcontext.Add(NewGPRapp);
                    GestioneDB.Salvadati(dbcontext);
                }
                List<Libreria.Model.dgpresenze> ListaPresenze = (from z in dbcontext.dgpresenze where z.IdRapportiLavoro == IdRapportoLavoroVecchio select z).ToList();
                foreach (var presenze in ListaPresenze) {
                    Libreria.Model.dgpresenze NewPresenze = new Libreria.Model.dgpresenze();
                    GestioneDB.CopiaProprieta(presenze, NewPresenze);
                    NewPresenze.IdRapportiLavoro = IdRapportoLavoroNuovo;
                    NewPresenze.Id = 0;
                    dbcontext.Add(NewPresenze);
                    GestioneDB.Salvadati(dbcontext);
                }
            }
        }
        /// <summary>
        /// Finds the INPS body for the relationship through the activity of the variant in force at
        /// the end of the current month, then the first INPS-type body linked to that activity.
        /// </summary>
        public int? GetidEnteInps(int idrapportolavoro) {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext()) {
                // Builds the last day of the month set in InfoGlobali: the first day plus one
                // month minus one day, so month 2 of a leap year yields day 29.
                DateTime Dt = new DateTime(InfoGlobali.AnnoCorrente, InfoGlobali.MeseCorrente, 1);
                Dt = Dt.AddMonths(1);
                Dt = Dt.AddDays(-1);
                // Variants starting later in the month are included, and the latest qualifying
                // start date wins.
                var queryidattivita = from varianti in dbcontext.rapportilavorovarianti
                                  where varianti.IdRapportoLavoro == idrapportolavoro && varianti.Decorrenza <= Dt
                                  orderby varianti.Decorrenza descending
                                  select varianti.IdAziendeAttivita;
                var idattivita = queryidattivita.FirstOrDefault();
                var query = from enti in dbcontext.aziendeenti
                                join aziattienti in dbcontext.aziendeattivitaenti on
                                enti.Id equals aziattienti.IdAziendeEnti
                                where aziattienti.IdAttivita == idattivita && enti.TipoEnte == (int)InfoGlobali.TipoeEnte.INPS
                            select enti.Id;
                return query.FirstOrDefault();
            }
        }
        /// <summary>
        /// Loads the allowance rows of the person for the relationship's INPS body, newest start
        /// month first. Each row comes with its payslip lines; of the rapportilavoro argument only
        /// Id is read.
        /// </summary>
        public ObservableCollection<Rapportilavoroanf> GetDatiAnf(int idanagrafica, Rapportilavoro rapportilavoro) {
            ObservableCollection<Rapportilavoroanf> ListaDatiAnf = new ObservableCollection<Rapportilavoroanf>();
            using (LibreriaDBContext dbcontext = new LibreriaDBContext()) {
                int? idente = GetidEnteInps(rapportilavoro.Id);
                // The Include chain loads the payslip lines, their payslips and the payslip types,
                // which the loop below reads.
                var query = dbcontext.rapportilavoroanf.Include("cedolinianf").Include("cedolinianf.cedolini").Include("cedolinianf.cedolini.cedolinitipi").
                Where(datianf => datianf.IdAnagrafica == idanagrafica && datianf.IdAziendaEnte == idente).
                OrderByDescending(datianf => datianf.MeseInizio);
                foreach (var dati in query) {
                    Rapportilavoroanf DatiAnf = new Rapportilavoroanf();
                    GestioneDB.CopiaProprieta(dati, DatiAnf);
                    // Months are stored as year*100+month and shown as month*10000+year: 201907
                    // gives 7*10000+2019 = 72019.
                    DatiAnf.MeseInizio = (dati.MeseInizio % 100) * 10000 + (dati.MeseInizio / 100);
                    DatiAnf.MeseFine = (dati.MeseFine % 100) * 10000 + (dati.MeseFine / 100);
                    foreach (var datiint in dati.cedolinianf) {
                        Cedolinianf DatiCedolini = new Cedolinianf();
                        GestioneDB.CopiaProprieta(datiint, DatiCedolini);
                        // The payment payslip description is filled only for lines of type "A"
                        // that are linked to a payslip; the other lines keep whatever the copy
                        // set.
                        if (datiint.cedolini != null && datiint.Tipo == "A") {
                            DatiCedolini.CedolinoPagamento = datiint.cedolini.cedolinitipi.Descrizione;
                        }
                        DatiAnf.ListaValori.Add(DatiCedolini);
                    }
                    ListaDatiAnf.Add(DatiAnf);
                }
            }
            return ListaDatiAnf;
        }
        /// <summary>
        /// Saves one allowance row: the row with the same Id is updated, and when none exists (for
        /// example Id 0) a new row is added.
        /// </summary>
        public void AggiornaDatiAnf(Rapportilavoroanf datianf) {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext()) {
                Libreria.Model.rapportilavoroanf rapportianf = (from x in dbcontext.rapportilavoroanf where x.Id == datianf.Id select x).FirstOrDefault();
                if (rapportianf == null) {
                    rapportianf = new Libreria.Model.rapportilavoroanf();
                    dbcontext.Add(rapportianf);
                }
                GestioneDB.CopiaProprieta(datianf, rapportianf);
                // Runs after the copy so the stored month replaces the displayed one: 72019
                // becomes 2019*100+7 = 201907, the inverse of the conversion in GetDatiAnf.
                rapportianf.MeseInizio = (datianf.MeseInizio % 10000) * 100 + datianf.MeseInizio / 10000;
                rapportianf.MeseFine = (datianf.MeseFine % 10000) * 100 + datianf.MeseFine / 10000;
                GestioneDB.Salvadati(dbcontext);
                // Writes the saved row's Id back to the caller's object, so a later save of the
                // same object updates the row instead of adding another.
                datianf.Id = rapportianf.Id;
            }
        }
        /// <summary>
        /// Deletes an allowance row and those of its payslip lines with no payslip (IdCedolini
        /// null); an unknown id changes nothing and saves nothing.
        /// </summary>
        public void CancellaDatiAnf(int idrapportilavoroanf) {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext()) {
                var query = (from x in dbcontext.rapportilavoroanf.Include("cedolinianf") where x.Id == idrapportilavoroanf select x).FirstOrDefault();
                if (query != null) {
                    // Lines with a payslip id are not in this removal set; only the unlinked lines
                    // are removed explicitly before the parent row.
                    dbcontext.cedolinianf.RemoveRange(from x in dbcontext.cedolinianf where x.IdRapportilavoroanf == idrapportilavoroanf && x.IdCedolini == null select x);
                    dbcontext.Remove(query);
                    GestioneDB.Salvadati(dbcontext);
                }
            }
        }
        /// <summary>
        /// Returns the relationship's notes as model objects ordered by Data, oldest first; a
        /// relationship without notes gives an empty collection.
        /// </summary>
        public ObservableCollection<Rapportilavoronote> GetRapportilavoronote(int idrapportolavoro) {
            ObservableCollection<Rapportilavoronote> ListaDatinote = new ObservableCollection<Rapportilavoronote>();
            using (LibreriaDBContext dbcontext = new LibreriaDBContext()) {
                var query = from rappnote in dbcontext.rapportilavoronote where rappnote.IdRapportoLavoro == idrapportolavoro orderby rappnote.Data select rappnote;
                foreach (var datirappnote in query.ToList()) {
                    Rapportilavoronote NuovaNota = new Rapportilavoronote();
                    GestioneDB.CopiaProprieta(datirappnote, NuovaNota);
                    ListaDatinote.Add(NuovaNota);
                }
            }
            return ListaDatinote;
        }
    }
}
