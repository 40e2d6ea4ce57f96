/*
 * Reads and writes the data around an employment relationship: its variant activities, their pay
 * values, earlier relationships, accruals (ratei) and yearly data. Each method opens its own
 * LibreriaDBContext and disposes of it before returning, so no database state is shared between
 * calls. What the methods do share are the in-memory lookup lists (contracts, company activities,
 * pay types, cost centres, pay elements), which turn stored ids and codes into objects. Most
 * update methods look a row up by Id, add a new one carrying its parent key when none is found,
 * copy the model's properties onto it and save through GestioneDB.Salvadati. The matching delete
 * methods return false when the row no longer exists.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using RapportiLavoro.Model;
using Libreria.Model;
using System.Collections.ObjectModel;
using Libreria.GestioneTabelle;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
        /// <summary>
        /// Builds a view model for one variant. The stored foreign keys are turned into objects
        /// taken from the cached lists, not from the database.
        /// </summary>
        private Rapportilavorovarianti CreaAttivita(int idvariante)
        {
            var rapportodalavoro = new Rapportilavorovarianti();
            using (var db = new LibreriaDBContext())
            {
                // Because of the inner join with contratti, a variant is found only if its
                // IdContratto matches an existing contract row.
                var rapportivarianti = db.rapportilavorovarianti.Join(db.contratti,
                rapportilavorovarianti => rapportilavorovarianti.IdContratto, contratti => contratti.Id,
                (rapportilavorovarianti, contratti) => new { rapportilavorovarianti, contratti }).Where(h => h.rapportilavorovarianti.Id == idvariante)
                .Select(h => h.rapportilavorovarianti).FirstOrDefault();
                GestioneDB.CopiaProprieta(rapportivarianti, rapportodalavoro);
                // Each FirstOrDefault gives null when the cached list has no entry with that id or
                // code.
                rapportodalavoro.Contratto = listaContratti.FirstOrDefault(x => x.Id == rapportivarianti.IdContratto);
                rapportodalavoro.AziendeAttivita = listaattivitaaziendali.FirstOrDefault(x => x.Id == rapportivarianti.IdAziendeAttivita);
                rapportodalavoro.TipoRetribuzione = tipiretribuzione.FirstOrDefault(x => x.Codice == rapportivarianti.TipoRetribuzione);
                rapportodalavoro.CentroCosto = listacentricosto.FirstOrDefault(x => x.Id == rapportivarianti.IdCentroCosto);
                // Id is set explicitly after the property copy, so the view model always carries
                // the database key.
                rapportodalavoro.Id = rapportivarianti.Id;
            }
            return rapportodalavoro;
        }
        /// <summary>
        /// Saves a variant: it is updated when its Id exists, and inserted under
        /// item.IdRapportoLavoro otherwise.
        /// </summary>
        public bool AggiornaAttivita(Rapportilavorovarianti item)
        {
            using (var db = new LibreriaDBContext())
            {
                var rapportivarianti = (from d in db.rapportilavorovarianti where d.Id == item.Id select d).FirstOrDefault();
                if (rapportivarianti == null)
                {
                    rapportivarianti = new Libreria.Model.rapportilavorovarianti();
                    rapportivarianti.IdRapportoLavoro = item.IdRapportoLavoro;
                    db.Add(rapportivarianti);
                }
                // The zero-to-null and object-to-key steps below must follow this copy, or the
                // copy would overwrite them.
                GestioneDB.CopiaProprieta(item, rapportivarianti);
                // A value of 0 means "not set" in the model and is stored as a null foreign key.
                // For example, IdApprendistato 0 is saved as null, while 5 stays 5.
                if (item.IdApprendistato == 0) rapportivarianti.IdApprendistato = null;
                if (item.IdStrutturaVoci == 0) rapportivarianti.IdStrutturaVoci = null;
                if (item.IdContrattiFerie == 0) rapportivarianti.IdContrattiFerie = null;
                if (item.IdContrattiPermessi == 0) rapportivarianti.IdContrattiPermessi = null;
                // Contratto, AziendeAttivita and TipoRetribuzione are dereferenced without a
                // check, so a caller must fill them before saving.
                rapportivarianti.IdContratto = item.Contratto.Id;
                rapportivarianti.IdAziendeAttivita = item.AziendeAttivita.Id;
                rapportivarianti.TipoRetribuzione = item.TipoRetribuzione.Codice;
                if (item.IdPosizioneInail == 0) rapportivarianti.IdPosizioneInail = null;
                // When CentroCosto or GiornoRiposo is null, the value left by the property copy is
                // kept.
                if (item.CentroCosto != null) rapportivarianti.IdCentroCosto = item.CentroCosto.Id;
                if (item.GiornoRiposo != null) rapportivarianti.GiornoRiposo = item.GiornoRiposo;
                // DateTime.MinValue, the default for an unset date, is stored as a null end date.
                if (rapportivarianti.DataFine == DateTime.MinValue) rapportivarianti.DataFine = null;
                rapportivarianti.DataUltimaModifica = DateTime.Now;
                if (item.IdIntegrazione == 0) rapportivarianti.IdIntegrazione = null;
                bool risultato = GestioneDB.Salvadati(db);
                // The key is written back after saving, so a new item gets bridator generated Id and
                // the next call updates it instead of adding another row.
                item.Id = rapportivarianti.Id;
                return risultato;
            }
        }
        /// <summary>
        /// Returns null when payslips still refer to the variant, false when no such variant
        /// exists, and otherwise the save result.
        /// </summary>
        public bool? CancellaAttivita(Rapportilavorovarianti item)
        {
            using (var db = new LibreriaDBContext())
            {
                // Any payslip that points to this variant blocks the delete, so nothing is removed
                // once payroll has used it.
                int numeroCedolini = (from cedolini in db.cedolini
                                where cedolini.IdRapportoLavoroVarianti == item.Id
                                select cedolini.Id).Count();
                if (numeroCedolini > 0) return null;
                var attivita = (from d in db.rapportilavorovarianti where d.Id == item.Id select d).FirstOrDefault();
                if (attivita == null) return false;
                // The variant's pay values and its rapportipelrelixnti rows are removed together
                // with it, and all of this goes through one save.
                db.valoripaga.RemoveRange(db.valoripaga.Where(x => x.IdRapporto == attivita.Id));
                db.rapportipelrelixnti.RemoveRange(db.rapportipelrelixnti.Where(x => x.IdRapportilavorovarianti == attivita.Id));
                db.Remove(attivita);
                return GestioneDB.Salvadati(db);
            }
        }



        /// <summary>
        /// Returns the cached collection itself rather than a copy, so a caller that changes it
        /// also changes the provider's list.
        /// </summary>
        public ObservableCollection<Elementiretributivi> GetElementiRetributivi()
        {
            return listaelementiretributivi;
        }
        /// <summary>
        /// Loads the pay values of one variant; valoripaga.IdRapporto holds the variant Id, as it
        /// does in CancellaAttivita.
        /// </summary>
        public ObservableCollection<RapportiLavoro.Model.Valoripaga> GetValoriPagaAttivita(int idAttivita)
        {
            var valoripaga = new ObservableCollection<RapportiLavoro.Model.Valoripaga>();
            using (var db = new LibreriaDBContext())
            {
                foreach (var elemento in db.valoripaga.Where(x => x.IdRapporto == idAttivita))
                {
                    var vp = new RapportiLavoro.Model.Valoripaga();
                    vp.Id = elemento.Id;
                    vp.Valore = elemento.Valore;
                    // The element is resolved from the cached list, and it is null when IdElemento
                    // has no match there.
                    vp.Elemento = listaelementiretributivi.FirstOrDefault(x => x.Id == elemento.IdElemento);
                    valoripaga.Add(vp);
                }
                return valoripaga;
            }
        }
        /// <summary>
        /// Turns a calculation type code into bridator label; an unknown or null code gives an empty
        /// string.
        /// </summary>
        private string GetTipoCalcolo(string tipo)
        {
            var valore = string.Empty;
            // The match is case-sensitive, so "f" gives an empty string just as an unknown code
            // does.
            switch (tipo)
            {
                case "F":
                    valore = "Fissa";
                    break;
                case "C":
                    valore = "Calcolata";
                    break;
                case "S":
                    valore = "Scatti di anzianità";
                    break;
                case "Q":
                    valore = "Quantità";
                    break;
            }
            return valore;
        }
        /// <summary>
        /// Saves one pay value. IdElemento, IdRapporto and decorrenza are written only when a new
        /// row is added; for an existing row only Valore changes.
        /// </summary>
        public bool AggiornaValorePaga(RapportiLavoro.Model.Valoripaga elemento, DateTime decorrenza)
        {
            using (var db = new LibreriaDBContext())
            {
                var item = (from d in db.valoripaga where d.Id == elemento.Id select d).FirstOrDefault();
                if (item == null)
                {
                    item = new Libreria.Model.valoripaga();
                    item.IdElemento = elemento.Elemento.Id;
                    item.IdRapporto = elemento.IdRapporto;
                    item.Decorrenza = decorrenza;
                    db.Add(item);
                }
                item.Valore = elemento.Valore;
                bool risultato = GestioneDB.Salvadati(db);
                // The key is copied back so the same model updates this row on its next save.
                elemento.Id = item.Id;
                return risultato;
            }
        }
        /// <summary>
        /// Returns false when the row is already gone, and otherwise the save result.
        /// </summary>
        public bool CancellaValorePaga(RapportiLavoro.Model.Valoripaga elemento)
        {
            using (var db = new LibreriaDBContext())
            {
                var item = (from d in db.valoripaga where d.Id == elemento.Id select d).FirstOrDefault();
                if (item == null) return false;
                db.Remove(item);
                return GestioneDB.Salvadati(db);
            }
        }
        /// <summary>
        /// Returns the earlier relationships of one person at one company whose dismissal date
        /// falls within annocorrente.
        /// </summary>
        public ObservableCollection<Rapportilavoroprecedenti> GetRapportiPrecedenti(int idAnagrafe, int idAzienda, int annocorrente)
        {
            ObservableCollection<Rapportilavoroprecedenti> risultato = new ObservableCollection<Rapportilavoroprecedenti>();
            using (var db = new LibreriaDBContext())
            {
                foreach (var item in db.rapportilavoroprecedenti.Where(x => x.IdAnagrafica == idAnagrafe && x.IdAzienda == idAzienda && x.DataLicenziamento.Year == annocorrente))
                {
                    var elemento = new Rapportilavoroprecedenti();
                    GestioneDB.CopiaProprieta(item, elemento);
                    risultato.Add(elemento);
                }
            }
            return risultato;
        }
        /// <summary>
        /// Inserts a new row keyed by person and company when Id is not found, then copies every
        /// property onto it, Id included, and returns the key to the caller.
        /// </summary>
        public bool AggiornaRapportoPrecedente(Rapportilavoroprecedenti elemento)
        {
            using (var db = new LibreriaDBContext())
            {
                var item = (from d in db.rapportilavoroprecedenti where d.Id == elemento.Id select d).FirstOrDefault();
                if (item == null)
                {
                    item = new Libreria.Model.rapportilavoroprecedenti();
                    item.IdAnagrafica = elemento.IdAnagrafica;
                    item.IdAzienda = elemento.IdAzienda;
                    db.Add(item);
                }
                GestioneDB.CopiaProprieta(elemento, item);
                bool risultato = GestioneDB.Salvadati(db);
                elemento.Id = item.Id;
                return risultato;
            }
        }
        public bool CancellaRapportoPrecedente(Rapportilavoroprecedenti elemento)
        {
            using (var db = new LibreriaDBContext())
            {
                var item = (from d in db.rapportilavoroprecedenti where d.Id == elemento.Id select d).FirstOrDefault();
                if (item == null) return false;
                db.Remove(item);
                return GestioneDB.Salvadati(db);
            }
        }
        /// <summary>
        /// Loads every accrual of one relationship as copied model objects, detached from the
        /// context.
        /// </summary>
        public ObservableCollection<Rapportilavororatei> GetRatei(int idRapportoLavoro)
        {
            ObservableCollection<Rapportilavororatei> risultato = new ObservableCollection<Rapportilavororatei>();
            using (var db = new LibreriaDBContext())
            {
                foreach (var item in db.rapportilavororatei.Where(x => x.IdRapportoLavoro == idRapportoLavoro))
                {
                    var elemento = new Rapportilavororatei();
                    GestioneDB.CopiaProprieta(item, elemento);
                    risultato.Add(elemento);
                }
            }
            return risultato;
        }
        /// <summary>
        /// Accruals are upserted the same way, except that the generated Id is not copied back to
        /// item after the save.
        /// </summary>
        public bool AggiornaRateo(Rapportilavororatei item)
        {
            using (var db = new LibreriaDBContext())
            {
                var rateo = (from d in db.rapportilavororatei where d.Id == item.Id select d).FirstOrDefault();
                if (rateo == null)
                {
                    rateo = new Libreria.Model.rapportilavororatei();
                    rateo.IdRapportoLavoro = item.IdRapportoLavoro;
                    db.Add(rateo);
                }
                GestioneDB.CopiaProprieta(item, rateo);
                return GestioneDB.Salvadati(db);
            }

        }
        public bool CancellaRateo(Rapportilavororatei item)
        {
            using (var db = new LibreriaDBContext())
            {
                var rateo = (from d in db.rapportilavororatei where d.Id == item.Id select d).FirstOrDefault();
                if (rateo == null) return false;
                db.Remove(rateo);
                return GestioneDB.Salvadati(db);
            }

        }
        /// <summary>
        /// Records one ANF adjustment for the given month as a single instalment on the
        /// relationship. The save goes straight through db.SaveChanges and the method returns
        /// nothing.
        /// </summary>
        public void CreaRateoANF(int idrapportolavoro, int annocorrente, int mesecorrente, decimal differenza)
        {
            using (var db = new LibreriaDBContext())
            {
                foreach (var rateo in db.rapportilavororatei.Where(z => z.IdRiferimento == idrapportolavoro && z.IdRiferimento == null)) db.Remove(rateo);
                Libreria.Model.rapportilavororatei r = new Libreria.Model.rapportilavororatei();
                r.IdRapportoLavoro = idrapportolavoro;
                // The relationship id, as text, serves as the practice reference.
                r.Pratica = idrapportolavoro.ToString();
                // A negative difference becomes a recovery of type "N" and bridator sign is flipped, so
                // the stored amounts are always non-negative. For example, -120.50 is saved as a
                // recovery of 120.50 and +80 as arrears of 80 with type "F".
                if (differenza < 0)
                {
                    r.Descrizione = "Recupero ANF " + mesecorrente.ToString() + "/" + annocorrente.ToString();
                    r.Tipo = "N";
                    differenza *= -1;
                }
                else
                {
                    r.Descrizione = "Arretrati ANF " + mesecorrente.ToString() + "/" + annocorrente.ToString();
                    r.Tipo = "F";
                }
                // Whatever the sign, the accrual is created as one instalment of the full
                // difference, starting in the given month and year.
                r.MesiApplicazione = "D";
                r.Situazione = "A";
                r.AnnoInizio = annocorrente;
                r.MeseInizio = mesecorrente;
                r.ImportoComplessivo = differenza;
                r.NumeroRate = 1;
                r.ImportoRata = differenza;
                db.Add(r);
                db.SaveChanges();
            }
        }
        /// <summary>
        /// Loads the yearly data rows of one relationship as copied model objects.
        /// </summary>
        public ObservableCollection<Rapportilavorodatiannuali> GetDatiAnnuali(int idRapportoLavoro)
        {
            ObservableCollection<Rapportilavorodatiannuali> risultato = new ObservableCollection<Rapportilavorodatiannuali>();
            using (var db = new LibreriaDBContext())
            {
                foreach (var item in db.rapportilavorodatiannuali.Where(x => x.IdRapportoLavoro == idRapportoLavoro))
                {
                    var elemento = new Rapportilavorodatiannuali();
                    GestioneDB.CopiaProprieta(item, elemento);
                    risultato.Add(elemento);
                }
                return risultato;
            }
        }
        /// <summary>
        /// Upserts yearly data in the same way as AggiornaRateo, again without copying the
        /// generated Id back to item.
        /// </summary>
        public bool AggiornaDatoAnnuale(Rapportilavorodatiannuali item)
        {
            using (var db = new LibreriaDBContext())
            {
                var dato = (from d in db.rapportilavorodatiannuali where d.Id == item.Id select d).FirstOrDefault();
                if (dato == null)
                {
                    dato = new Libreria.Model.rapportilavorodatiannuali();
                    dato.IdRapportoLavoro = item.IdRapportoLavoro;
                    db.Add(dato);
                }
                GestioneDB.CopiaProprieta(item, dato);
                return GestioneDB.Salvadati(db);
            }

        }
        /// <summary>
        /// Returns false when no row matches item.Id, and otherwise the save result.
        /// </summary>
        public bool CancellaDatoAnnuale(Rapportilavorodatiannuali item)
        {
            using (var db = new LibreriaDBContext())
            {
                var dato = (from d in db.rapportilavorodatiannuali where d.Id == item.Id select d).FirstOrDefault();
                if (dato == null) return false;
                db.Remove(dato);
                return GestioneDB.Salvadati(db);
            }

        }
    }
}
