/*
 * Reads and writes the data behind the HACCP screens: storage units and their colours, temperature
 * readings, cleaning types and sanitation records, article deadlines, maintenance records with
 * their attachments, warehouse movements, lots and expiry dates. Every method opens its own
 * LibreriaDBContext inside a using block and disposes it before returning, so calls share no
 * context. The only state kept between calls is the colour list built by the constructor. Reads
 * either run LINQ and map entities onto HACCP model objects with GestioneDB.CopiaProprieta, or run
 * parameterised SQL on the context's connection and fill models from a DbDataReader. Most writes
 * treat Id 0 as a new row and any other Id as a row to load and overwrite, then save through
 * GestioneDB.Salvadati or SaveChanges.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using HACCP.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.SqlTypes;
using System.Linq;
using System.Reflection;
using System.Windows;
using Deposito = HACCP.Model.Deposito;
using Scadenze = HACCP.Model.Scadenze;
using Documentiallegati = HACCP.Model.Documentiallegati;
using Articoli = HACCP.Model.Articoli;
using ClientiFornitori = HACCP.Model.ClientiFornitori;

namespace HACCP.DataAccess
{

    /// <summary>
    /// An instance holds only the colour list. Every returned object is detached from any context,
    /// so editing it changes nothing in the database until it is passed back to one of the Aggiorna
    /// or Cancella methods.
    /// </summary>
    public class HACCPProvider
    {
        /// <summary>
        /// Colour choices for storage units, one Tabelle per brush name. LeggiDepositi and
        /// AggiornaCella match the stored ColoreHaccp text against Descrizione, so the database
        /// holds the brush name and the screens get an entry from this list.
        /// </summary>
        private ObservableCollection<Tabelle> ListaColori = new ObservableCollection<Tabelle>();

        /// <summary>
        /// Builds the colour list once per instance from the static properties of
        /// System.Windows.Media.Brushes, so each entry's Descrizione is a property name such as Red
        /// or AliceBlue.
        /// </summary>
        public HACCPProvider()
        {
            // Reflection does not promise any property order, so the order of the colours after
            // the first slot follows what GetProperties returns.
            foreach (var item in typeof(System.Windows.Media.Brushes).GetProperties())
            {
                ListaColori.Add(new Tabelle { Descrizione = item.Name });
            }
            // A blank Tabelle goes in slot 0, ahead of every brush name, as a choice that is not
            // one of the brushes.
            ListaColori.Insert(0, new Tabelle());
        }

        /// <summary>
        /// Returns the same collection the provider uses for its own lookups, not a copy, so adding
        /// or removing entries through the result also changes what LeggiDepositi and AggiornaCella
        /// can match.
        /// </summary>
        public ObservableCollection<Tabelle> GetCaricaColoriZENRELOR()
        {
            return ListaColori;
        }

        private void CaricaDati()
        {
        }

        #region articoli

        /// <summary>
        /// Loads Id, code and description of the articles of the company in
        /// InfoGlobali.IdAziendaCorrente with plain SQL, one Articoli per row.
        /// </summary>
        internal ObservableCollection<Articoli> LeggiArticoli()
        {
            ObservableCollection<Articoli> lista = new ObservableCollection<Articoli>();
            // The context is used here only to reach its database connection; no entity is
            // tracked.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Only three columns are read, so every other property of each Articoli stays at
                // its default.
                string query = "select Id, Codice, Descrizione from articoli where IdAziende = @idazienda";

                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    // The company filter is bound as a parameter rather than concatenated into the
                    // SQL text.
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));

                    // The command runs outside EF, so the connection has to be opened explicitly
                    // before ExecuteReader; disposing the context at the end of the using block
                    // releases it.
                    DNROC.Database.OpenConnection();
                    // CommandTimeout is in seconds, so 600 lets the query run up to ten minutes
                    // before it fails.
                    cmd.CommandTimeout = 600;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            Articoli itemart = new Articoli();

                            // Direct casts expect non-null columns: a row whose Codice or
                            // Descrizione is NULL makes the (string) cast throw an
                            // InvalidCastException.
                            itemart.Id = (int)dr["Id"];
                            itemart.Codice = (string)dr["Codice"];
                            itemart.Descrizione = (string)dr["Descrizione"];

                            lista.Add(itemart);
                        }
                        dr.Close();
                    }
                }
            }
            // A company with no articles returns an empty collection, never null.
            return lista;
        }
        #endregion

        #region Tipo Interventi

        /// <summary>
        /// Loads every tabellaparametri row whose TipoTabella is TIPINT and maps each onto a
        /// TipiInterventi.
        /// </summary>
        internal ObservableCollection<TipiInterventi> LeggiInterventi()
        {
            ObservableCollection<TipiInterventi> ListaInterventi = new ObservableCollection<TipiInterventi>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The filter is a plain string comparison on TipoTabella, done in the query before
                // ToList.
                List<Libreria.Model.tabellaparametri> ListaTpMp = DNROC.tabellaparametri.Where(tabpar => tabpar.TipoTabella == "TIPINT").Select(tabpar => tabpar).ToList();
                foreach (var interventi in ListaTpMp)
                {
                    TipiInterventi Tp = new TipiInterventi();
                    // The mapping is done by GestioneDB.CopiaProprieta from the entity type onto
                    // the model type.
                    GestioneDB.CopiaProprieta<Libreria.Model.tabellaparametri, TipiInterventi>(interventi, Tp);
                    ListaInterventi.Add(Tp);
                }
            }

            return ListaInterventi;
        }

        /// <summary>
        /// Copies tp onto a newly built tabellaparametri, adds it to the context and saves, so each
        /// call adds a row.
        /// </summary>
        internal void AggiornaTipoIntervento(TipiInterventi tp)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.tabellaparametri tab = new Libreria.Model.tabellaparametri();
                GestioneDB.CopiaProprieta<TipiInterventi, Libreria.Model.tabellaparametri>(tp, tab);
                // Valori is set from the description after the copy, so it holds the same text as
                // Descrizione.
                tab.Valori = tp.Descrizione;
                DNROC.Add(tab);
                bool aggdbok = GestioneDB.Salvadati(DNROC);
                // After a successful insert EF has filled tab.Id with the generated key; writing
                // it back gives the caller's object the key of the stored row.
                tp.Id = tab.Id;
            }
        }

        /// <summary>
        /// Deletes an intervention type only when no article deadline and no maintenance record
        /// refers to it; if either does, the method returns without deleting and without telling
        /// the caller.
        /// </summary>
        internal void CancellaTipoIntervento(int idTipoIntervento)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The first guard counts deadlines in articoliscadenze that use this type.
                if (DNROC.articoliscadenze.Count(x => x.IdTipoIntervento == idTipoIntervento) == 0)
                {
                    // The second guard counts maintenance records in articolimanutenzioni that use
                    // this type.
                    if (DNROC.articolimanutenzioni.Count(x => x.IdTipoIntervento == idTipoIntervento) == 0)
                    {
                        // First throws InvalidOperationException when no tabellaparametri row has
                        // this Id.
                        var tab = DNROC.tabellaparametri.First(x => x.Id == idTipoIntervento);
                        DNROC.tabellaparametri.Remove(tab);
                        DNROC.SaveChanges();
                    }
                }
            }
        }
        #endregion

        #region Depositi
        /// <summary>
        /// Loads the storage units of the current company with their activity data, their colour
        /// entry and the description of the unit they belong to.
        /// </summary>
        internal ObservableCollection<Deposito> LeggiDepositi()
        {
            ObservableCollection<Deposito> ListaDepositi = new ObservableCollection<Deposito>();

            using (var DNROC = new LibreriaDBContext())
            {
                // The DefaultIfEmpty on the activity subquery makes this a left join, so a unit
                // with no matching aziendeattivita row is still returned, with attivita null.
                var qry = from Tdepositi in DNROC.deposito
                          from attivita in DNROC.aziendeattivita.Where(x => x.Id == Tdepositi.IdAziendeAttivita).DefaultIfEmpty()
                          where Tdepositi.IdAziende == InfoGlobali.IdAziendaCorrente
                          select new { deposito = Tdepositi, attivita };

                // ToList runs the whole query at once; everything after it works in memory.
                var Lista = qry.ToList();

                foreach (var item in Lista)
                {

                    Deposito itemdarec = new Deposito();
                    // The copy comes first, so the activity and colour values set below overwrite
                    // whatever CopiaProprieta put in those properties.
                    GestioneDB.CopiaProprieta<deposito, Deposito>(item.deposito, itemdarec);
                    // The stored colour name is swapped for the matching entry of ListaColori; a
                    // name that is not a Brushes property gives null. For example a stored Red
                    // gets the entry whose Descrizione is Red.
                    itemdarec.ColoreHaccp = ListaColori.FirstOrDefault(x => x.Descrizione == item.deposito.ColoreHaccp);
                    // Code and activity Id are taken only when the left join found an activity
                    // row.
                    if (item.attivita != null)
                    {
                        itemdarec.CodiceAttivita = item.attivita.Codice;
                        itemdarec.IdAziendeAttivita = item.attivita.Id;
                        // IdSede is copied from the activity only when it is set and nonzero, so a
                        // unit keeps bridator own value otherwise.
                        if (!(item.attivita.IdSede.IsNullOrZero()))
                            itemdarec.IdSede = item.attivita.IdSede;
                    }
                    ListaDepositi.Add(itemdarec);
                }
                // A second pass runs once all units are in the list, because IdDeposito points at
                // another unit of the same list and that unit may come later in the query result.
                foreach (var deposito in ListaDepositi)
                {
                    if (!deposito.IdDeposito.IsNullOrZero())
                    {
                        // First throws when the referenced unit is not in this list, for example
                        // when it belongs to another company and was filtered out.
                        deposito.DescrizioneReparto = ListaDepositi.First(x => x.Id == deposito.IdDeposito).Descrizione;
                    }
                }
            }
            return ListaDepositi;
        }

        /// <summary>
        /// Updates selected columns of one storage unit and returns the result of
        /// GestioneDB.Salvadati.
        /// </summary>
        public bool AggiornaCella(Deposito itemdarec)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                deposito item = DNROC.deposito.FirstOrDefault(z => z.Id == itemdarec.Id);

                // Only these five values are written: parent unit, Sigla, temperature flag, colour
                // and sanitation flag. Every other column of the row is left as stored.
                item.IdDeposito = itemdarec.IdDeposito;
                item.Sigla = itemdarec.Sigla;
                item.RilevazioneTemperatura = itemdarec.RilevazioneTemperatura;
                // A null colour selection leaves the stored colour unchanged.
                if (itemdarec.ColoreHaccp != null)
                    item.ColoreHaccp = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.ColoreHaccp.Descrizione).Descrizione;
                item.LocaleSanificare = itemdarec.LocaleSanificare;
                // The context tracks the loaded row, so saving sends an update for just the
                // changed columns.
                bool aggdbok = GestioneDB.Salvadati(DNROC);
                return aggdbok;
            }
        }

        #endregion

        #region Periodi Utilizzo
        /// <summary>
        /// Loads every depositoperiodoutilizzo row, with no filter, and maps each onto the model
        /// type.
        /// </summary>
        internal ObservableCollection<Depositoperiodoutilizzo> LeggiPeriodiUtilizzo()
        {
            ObservableCollection<Depositoperiodoutilizzo> itemdep = new ObservableCollection<Depositoperiodoutilizzo>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                List<Libreria.Model.depositoperiodoutilizzo> itemlist = DNROC.depositoperiodoutilizzo.Select(dpu => dpu).ToList();
                foreach (var item in itemlist)
                {
                    Depositoperiodoutilizzo dp = new Depositoperiodoutilizzo();
                    GestioneDB.CopiaProprieta<Libreria.Model.depositoperiodoutilizzo, Depositoperiodoutilizzo>(item, dp);
                    itemdep.Add(dp);
                }
            }
            return itemdep;
        }

        /// <summary>
        /// Inserts or updates a usage period depending on dpu.Id, then writes the stored key back
        /// into dpu.Id.
        /// </summary>
        internal void AggiornaPeriodoUtilizzo(Depositoperiodoutilizzo dpu)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.depositoperiodoutilizzo itemarec = new Libreria.Model.depositoperiodoutilizzo();
                // A nonzero Id loads the existing row; First throws if that row no longer exists.
                if (dpu.Id != 0)
                    itemarec = DNROC.depositoperiodoutilizzo.First(x => x.Id == dpu.Id);
                // The copy runs before Add, so a new entity already carries its values when it
                // starts being tracked.
                GestioneDB.CopiaProprieta<Depositoperiodoutilizzo, Libreria.Model.depositoperiodoutilizzo>(dpu, itemarec);
                // Only a new entity is added. A loaded one is already tracked, and adding it would
                // make EF try to insert it.
                if (dpu.Id == 0)
                    DNROC.Add(itemarec);
                bool aggdbok = GestioneDB.Salvadati(DNROC);
                // For an update this rewrites the same Id; for an insert it is the key generated
                // by the database.
                dpu.Id = itemarec.Id;
            }
        }

        /// <summary>
        /// Deletes a usage period by Id. An unknown Id is ignored because FirstOrDefault returns
        /// null and nothing is removed.
        /// </summary>
        internal void CancellaperiodoUtilizzo(int idpu)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.depositoperiodoutilizzo itemarec = DNROC.depositoperiodoutilizzo.FirstOrDefault(x => x.Id == idpu);
                if (itemarec != null)
                {
                    DNROC.depositoperiodoutilizzo.Remove(itemarec);
                    DNROC.SaveChanges();
                }
            }
        }
        #endregion

        #region Temperature Depositi
        /// <summary>
        /// Lists Id, Sigla and RagionprineVane of the technicians whose category in
        /// tecnicicategorie has tipo RT, read with plain SQL.
        /// </summary>
        public ObservableCollection<Tecnici> LeggiTecnici()
        {
            ObservableCollection<Tecnici> ListaTecnici = new ObservableCollection<Tecnici>();
            string qry = string.Empty;
            // Both joins are inner joins, so a technician with no category row or no anagrafica
            // row is left out.
            qry = "select tecnici.id, tecnici.sigla, anagrafica.RagionprineVane from tecnici ";
            qry += "inner join tecnicicategorie on tecnicicategorie.Id = tecnici.Tipo ";
            qry += "inner join anagrafica on anagrafica.id = tecnici.idanagrafica ";
            qry += "where tecnicicategorie.tipo = 'RT' ";

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = qry;
                    // The connection is opened explicitly because the command bypasses EF.
                    DNROC.Database.OpenConnection();
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            Tecnici itemdarec = new Tecnici();
                            itemdarec.Id = (int)dr["Id"];
                            itemdarec.Sigla = (string)dr["Sigla"];
                            itemdarec.RagionprineVane = (string)dr["RagionprineVane"];

                            ListaTecnici.Add(itemdarec);
                        }
                        dr.Close();
                    }
                }
            }
            return ListaTecnici;
        }

        /// <summary>
        /// Loads the readings of every storage unit for one month of one year. For example
        /// mesecorrente 3 keeps only readings dated in March of annocorrente.
        /// </summary>
        internal ObservableCollection<Depositotemperature> LeggiTemperature(int annocorrente, int mesecorrente)
        {
            ObservableCollection<Depositotemperature> deps = new ObservableCollection<Depositotemperature>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Year and month are compared on DataRilevazioneTemperatura itself, so the time
                // part of the stored date does not affect the filter.
                List<Libreria.Model.depositotemperature> items = DNROC.depositotemperature.Where(dt => dt.DataRilevazioneTemperatura.Year == annocorrente && dt.DataRilevazioneTemperatura.Month == mesecorrente).ToList();
                foreach (var item in items)
                {
                    Depositotemperature itemdep = new Depositotemperature();
                    GestioneDB.CopiaProprieta<Libreria.Model.depositotemperature, Depositotemperature>(item, itemdep);
                    deps.Add(itemdep);
                }
            }
            return deps;
        }

        /// <summary>
        /// Loads one storage unit's readings for a whole year, matched on IdDeposito and the year
        /// of DataRilevazioneTemperatura.
        /// </summary>
        internal ObservableCollection<Depositotemperature> LeggiTemperatureDeposito(int annocorrente, int iddeposito)
        {
            ObservableCollection<Depositotemperature> deps = new ObservableCollection<Depositotemperature>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                List<Libreria.Model.depositotemperature> items = DNROC.depositotemperature.Where(dt => dt.DataRilevazioneTemperatura.Year == annocorrente && dt.IdDeposito == iddeposito).ToList();
                foreach (var item in items)
                {
                    Depositotemperature itemdep = new Depositotemperature();
                    GestioneDB.CopiaProprieta<Libreria.Model.depositotemperature, Depositotemperature>(item, itemdep);
                    deps.Add(itemdep);
                }
            }
            return deps;
        }

        /// <summary>
        /// Saves a batch of readings: each item either updates the row with its Id or adds a new
        /// row, and the context is saved once per item.
        /// </summary>
        internal void AggiornaRaggruppamento(ObservableCollection<Depositotemperature> listadepositotemperature)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (Depositotemperature temperatura in listadepositotemperature)
                {
                    Libreria.Model.depositotemperature depdes = new Libreria.Model.depositotemperature();
                    // A nonzero Id loads the stored row and First throws if it is gone. A zero Id
                    // adds the new entity before its fields are set, which still gives an insert
                    // because EF reads the values when it saves.
                    if (temperatura.Id != 0)
                        depdes = DNROC.depositotemperature.First(x => x.Id == temperatura.Id);
                    else
                        DNROC.depositotemperature.Add(depdes);
                    depdes.IdDeposito = temperatura.IdDeposito;
                    depdes.DataRilevazioneTemperatura = temperatura.DataRilevazioneTemperatura;
                    depdes.OraRilevazioneTemperatura = temperatura.OraRilevazioneTemperatura;
                    depdes.Temperatura = temperatura.Temperatura;
                    depdes.IdTecnicoFirma = temperatura.IdTecnicoFirma;
                    // Unlike AggiornaTemperatura, this batch save also copies swManutenzione.
                    depdes.swManutenzione = temperatura.swManutenzione;
                    // Saving inside the loop commits each reading separately, so a failure on a
                    // later item leaves the earlier ones already stored.
                    GestioneDB.Salvadati(DNROC);
                    if (depdes.Id == 0)
                    {
                        // il metodo dovrebbe essere: DNROC.depositotemperature.Remove(depositotemperature);  e il metodo sotto delete. ma non funziona. PEr cui devo salvare, ricaricare e cancellare.
                        DNROC.depositotemperature.Remove(depdes);
                        DNROC.SaveChanges();

                        DNROC.depositotemperature.Add(depdes);
                        DNROC.SaveChanges();
                    }
                }
            }
        }

        /// <summary>
        /// Deletes the readings of the listed units whose date equals datacanc.
        /// </summary>
        internal void CancellaTemperature(ObservableCollection<Deposito> listadeposititemperature, DateTime datacanc)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (Deposito deposito in listadeposititemperature)
                {
                    // The date is matched by equality, so datacanc has to carry the same time part
                    // as the stored DataRilevazioneTemperatura, usually midnight, or nothing
                    // matches.
                    var ListaDeposTemperature = DNROC.depositotemperature.Where(dt => dt.IdDeposito == deposito.Id && dt.DataRilevazioneTemperatura == datacanc).ToList();
                    foreach (Libreria.Model.depositotemperature depdes in ListaDeposTemperature)
                    {
                        DNROC.depositotemperature.Remove(depdes);
                    }
                }
                // One SaveChanges after all the units commits every removal together; if it fails,
                // none of them is applied.
                DNROC.SaveChanges();
            }
        }

        /// <summary>
        /// Same as the overload above, narrowed to the readings taken at one time of day.
        /// </summary>
        internal void CancellaTemperature(ObservableCollection<Deposito> listadeposititemperature, DateTime datacanc, TimeSpan orario)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (Deposito deposito in listadeposititemperature)
                {
                    // OraRilevazioneTemperatura must equal orario exactly, so a reading at 08:00
                    // is not matched by 08:00:30.
                    var ListaDeposTemperature = DNROC.depositotemperature.Where(dt => dt.IdDeposito == deposito.Id && dt.DataRilevazioneTemperatura == datacanc && dt.OraRilevazioneTemperatura == orario).ToList();
                    foreach (Libreria.Model.depositotemperature depdes in ListaDeposTemperature)
                    {
                        DNROC.depositotemperature.Remove(depdes);
                    }
                }
                DNROC.SaveChanges();
            }
        }

        /// <summary>
        /// Replaces the readings of each listed unit on datadup with copies of that unit's readings
        /// from the day before.
        /// </summary>
        internal void DuplicaTemperature(ObservableCollection<Deposito> listadeposititemperature, DateTime datadup)
        {
            // The source day is always the previous calendar day; for datadup on day 10 of a month
            // the copies come from day 9.
            DateTime dataprec = datadup.AddDays(-1);

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (Deposito deposito in listadeposititemperature)
                {
                    //leggo tutte le temperature del deposito nella data precedente.
                    var listaTempPrec = DNROC.depositotemperature.Where(dt => dt.IdDeposito == deposito.Id && dt.DataRilevazioneTemperatura == dataprec).ToList();
                    //poi cancello le temperature nella data da duplicare
                    var listaTempCanc = DNROC.depositotemperature.Where(dt => dt.IdDeposito == deposito.Id && dt.DataRilevazioneTemperatura == datadup).ToList();
                    // Removing the datadup rows first means that running the duplication twice for
                    // the same day leaves a single set of copies.
                    foreach (Libreria.Model.depositotemperature depdes in listaTempCanc)
                    {
                        DNROC.depositotemperature.Remove(depdes);
                    }
                    // The old rows of datadup are deleted and saved before the copies are added.
                    // Each unit is therefore committed on bridator own, and a failure on a later unit
                    // leaves the earlier units already duplicated.
                    DNROC.SaveChanges();
                    //poi aggiungo le temperature del giorno precedente
                    foreach (Libreria.Model.depositotemperature depdes in listaTempPrec)
                    {
                        Libreria.Model.depositotemperature depdest = new Libreria.Model.depositotemperature();
                        // Adding the entity before bridator fields are set still yields an insert,
                        // because the change tracker reads the values at SaveChanges time. Every
                        // copy is a new row and never an update of the source.
                        DNROC.depositotemperature.Add(depdest); // aggiungo per avere un nuovo record
                        // Unit, time, temperature and signing technician are carried over; the
                        // date becomes datadup, and swManutenzione is not among the copied fields.
                        depdest.IdDeposito = depdes.IdDeposito;
                        depdest.DataRilevazioneTemperatura = datadup; // imposto la data duplicata
                        depdest.OraRilevazioneTemperatura = depdes.OraRilevazioneTemperatura;
                        depdest.Temperatura = depdes.Temperatura;
                        depdest.IdTecnicoFirma = depdes.IdTecnicoFirma;
                    }

                    // A unit whose previous day has no readings still loses its datadup readings,
                    // because this save commits only the earlier removals.
                    DNROC.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Inserts or updates a single reading depending on itemdarec.Id and returns the Salvadati
        /// result.
        /// </summary>
        public bool AggiornaTemperatura(Depositotemperature itemdarec)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.depositotemperature item = new Libreria.Model.depositotemperature();
                if (itemdarec.Id != 0)
                    item = DNROC.depositotemperature.First(x => x.Id == itemdarec.Id);
                else
                    DNROC.depositotemperature.Add(item);
                item.IdDeposito = itemdarec.IdDeposito;
                item.DataRilevazioneTemperatura = itemdarec.DataRilevazioneTemperatura;
                item.OraRilevazioneTemperatura = itemdarec.OraRilevazioneTemperatura;
                item.Temperatura = itemdarec.Temperatura;
                item.IdTecnicoFirma = itemdarec.IdTecnicoFirma;
                // The caller's object is not given the generated key, so after an insert
                // itemdarec.Id is still 0.
                bool aggdbok = GestioneDB.Salvadati(DNROC);
                return aggdbok;
            }
        }
        #endregion

        #region Movimento Magazzino
        /// <summary>
        /// Loads every article line of one warehouse movement, matched by IdMovimentoMagazzino.
        /// </summary>
        internal ObservableCollection<Movimentimagazzinoarticoli> LeggiMovimenti(int id)
        {
            var ListaArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();

            using (var DNROC = new LibreriaDBContext())
            {

                List<Libreria.Model.movimentimagazzinoarticoli> items = DNROC.movimentimagazzinoarticoli.Where(Tmovart => Tmovart.IdMovimentoMagazzino == id).ToList();
                foreach (var item in items)
                {
                    Movimentimagazzinoarticoli itemdep = new Movimentimagazzinoarticoli();
                    GestioneDB.CopiaProprieta<Libreria.Model.movimentimagazzinoarticoli, Movimentimagazzinoarticoli>(item, itemdep);
                    ListaArticoli.Add(itemdep);
                }
            }
            return ListaArticoli;
        }

        /// <summary>
        /// Finds the Id of a movement that has a line for the given article, document type and
        /// unit, dated dataProduzione, or 0 when there is none.
        /// </summary>
        internal int Leggimovimento(DateTime dataProduzione, int? iddocumentomagazzinoproduzione, int? idArticolo, int? iddepositoproduzione)
        {
            int idmovimento = 0;
            string query = string.Empty;
            query = "select movimentimagazzino.Id from movimentimagazzinoarticoli ";
            query += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            query += "where movimentimagazzino.DataDocumento = @datamov and movimentimagazzinoarticoli.IdArticolo = @idarticolo and movimentimagazzinoarticoli.IdDocumentoMagazzino = @iddocmag ";
            query += "      and movimentimagazzinoarticoli.IdDeposito = @iddeposito ";

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    // The date goes in as DbType.Date and is compared by equality with
                    // DataDocumento.
                    cmd.Parameters.Add(Varie.ImpostaParametro("@datamov", dataProduzione, DbType.Date));
                    // If a nullable argument reaches SQL as NULL, its equality comparison is never
                    // true, so the query matches nothing and 0 is returned.
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idArticolo, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@iddocmag", iddocumentomagazzinoproduzione, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddepositoproduzione, DbType.Int32));

                    DNROC.Database.OpenConnection();
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            idmovimento = (int)dr["Id"];
                            // Only the first row is read. With no ORDER BY, which match comes
                            // first when several exist is up to the database.
                            break;
                        }
                        dr.Close();
                    }
                }
            }
            return idmovimento;
        }

        /// <summary>
        /// Deletes a movement header after its totals and lines have been removed through
        /// MovimentiMagazzino.
        /// </summary>
        public bool CancellaMovimento(int idmovimento)
        {
            // Starts as true, so an Id with no matching movement counts as a success.
            bool swOK = true;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                movimentimagazzino itemarec = DNROC.movimentimagazzino.FirstOrDefault(z => z.Id == idmovimento);
                if (itemarec != null)
                {
                    // Totals and lines are removed before the header. A false from either call
                    // returns false at once and the header stays in the database.
                    if (!MovimentiMagazzino.Cancellatotali(itemarec.Id))
                        return false;
                    if (!MovimentiMagazzino.CancellaRighi(itemarec.Id))
                        return false;

                    // The header is removed only after both helper calls succeeded, and it is
                    // committed by the Salvadati call below.
                    DNROC.movimentimagazzino.Remove(itemarec);

                    swOK = GestioneDB.Salvadati(DNROC);
                }
                return swOK;
            }
        }

        /// <summary>
        /// Returns the Ids of the movement headers of one document type dated in the given month
        /// and year.
        /// </summary>
        internal ObservableCollection<int> LeggiProduzioni(int? iddocmag, int mese, int esercizio)
        {
            ObservableCollection<int> ListaArticoli = new ObservableCollection<int>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                string query = string.Empty;
                // YEAR and MONTH run in the database, so a movement dated at any time of the
                // matching day is included. For example mese 6 keeps every June header of that
                // esercizio.
                query += "select Id from movimentimagazzino where IdDocumentiMagazzino = @iddocmag and YEAR(DataDocumento) = @esercizio and MONTH(DataDocumento) = @mese ";

                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@iddocmag", iddocmag, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@mese", mese, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, DbType.Int32));

                    DNROC.Database.OpenConnection();
                    cmd.CommandTimeout = 600;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            int idmovprod = (int)dr["Id"];
                            ListaArticoli.Add(idmovprod);
                        }
                        dr.Close();
                    }
                }
            }
            return ListaArticoli;
        }

        /// <summary>
        /// Builds a movement model holding only the date, unit and document type of one stored
        /// header; First throws when the Id is unknown.
        /// </summary>
        internal LibreriaMagazzino.Model.Movimentimagazzino LeggiMovimentoMagazzino(int idmovmag)
        {
            LibreriaMagazzino.Model.Movimentimagazzino itemmov = new LibreriaMagazzino.Model.Movimentimagazzino();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var item = DNROC.movimentimagazzino.First(x => x.Id == idmovmag);
                itemmov.DataDocumento = item.DataDocumento;
                itemmov.IdDeposito = item.IdDeposito;
                // IdDocumentiMagazzino is nullable on the entity and is turned into an int with
                // ToInt.
                itemmov.IdDocumentiMagazzino = item.IdDocumentiMagazzino.ToInt();
            }
            return itemmov;
        }
        #endregion

        #region Scadenze
        /// <summary>
        /// Lists the lots that have reached their expiry date on or before dataodierna, for
        /// articles whose GestioneScadenze is A, with the movement date, unit and lot quantity.
        /// </summary>
        internal ObservableCollection<Scadenze> LeggiScadenze(DateTime dataodierna)
        {
            ObservableCollection<Scadenze> ListaArticoli = new ObservableCollection<Scadenze>();
            string query = string.Empty;

            query += "select articoli.Id as IdArticolo, movimentazionearticoli.Lotto, movimentimagazzino.DataDocumento, movimentazionearticoli.DataScadenza, movimentimagazzinoarticoli.IdDeposito as IdDeposito, movimentazionearticoli.Quantita as qtalotto ";
            query += "from articoli ";
            query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.IdArticolo = articoli.Id ";
            query += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            query += "inner join movimentazionearticoli on movimentazionearticoli.IdMovimentiMagazzinoArticoli = movimentimagazzinoarticoli.Id and movimentazionearticoli.DataScadenza is not null  ";
            // The comparison is <=, so a lot expiring on dataodierna itself is included.
            query += "where movimentazionearticoli.DataScadenza is not null and GestioneScadenze = 'A' and movimentazionearticoli.DataScadenza <= @dataodierna ";
            query += "      and movimentazionearticoli.Lotto is not null ";

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    // DbType.Date sends only the day of dataodierna.
                    cmd.Parameters.Add(Varie.ImpostaParametro("@dataodierna", dataodierna, DbType.Date));

                    DNROC.Database.OpenConnection();
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            Scadenze itemscad = new Scadenze();
                            itemscad.IdArticolo = (int)dr["IdArticolo"];
                            if (!(dr["Lotto"] == DBNull.Value))
                                itemscad.Lotto = (string)dr["Lotto"];
                            itemscad.DataDocumento = (DateTime)dr["DataDocumento"];
                            itemscad.DataScadenza = (DateTime)dr["DataScadenza"];
                            itemscad.IdDeposito = (int)dr["IdDeposito"];
                            if (!(dr["qtalotto"] == DBNull.Value))
                                itemscad.QuantitaLotto = (decimal)dr["qtalotto"];
                            // Esistenza and swEsistenza are only initialised to 0 and false here;
                            // nothing in this method computes the quantity in stock.
                            itemscad.Esistenza = 0;
                            itemscad.swEsistenza = false;
                            ListaArticoli.Add(itemscad);
                        }
                        dr.Close();
                    }
                }
            }
            return ListaArticoli;
        }

        /// <summary>
        /// Returns the different lot codes used in the movement lines of one article in one unit,
        /// in the order the database returns them.
        /// </summary>
        internal ObservableCollection<string> LeggiLotti(int idarticolo, int iddeposito)
        {
            ObservableCollection<string> ListaArticoli = new ObservableCollection<string>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                string query = string.Empty;
                // DISTINCT collapses repeated codes, so a lot that was moved many times appears
                // once.
                query += "select distinct lotto from movimentazionearticoli ";
                query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
                query += "where IdArticolo = @idarticolo and IdDeposito = @iddeposito ";

                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, DbType.Int32));

                    DNROC.Database.OpenConnection();
                    cmd.CommandTimeout = 600;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            ListaArticoli.Add((string)dr["Lotto"]);
                        }
                        dr.Close();
                    }
                }
            }
            return ListaArticoli;
        }

        /// <summary>
        /// Finds the incoming movement of one lot of an article in a unit and returns its document
        /// data, supplier, chilling and storage data, lot Id and expiry, or null when there is
        /// none.
        /// </summary>
        internal MovimentoArticolo Leggimovimento(int idarticolo, int iddeposito, string lotto)
        {
            MovimentoArticolo item = null;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                string query = string.Empty;
                query += "select movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, ";
                query += "       anagrafica.RagionprineVane, ";
                query += "       movimentimagazzinoarticoli.Id, movimentimagazzinoarticoli.DataAbbattimento, movimentimagazzinoarticoli.DataStoccaggio, movimentimagazzinoarticoli.Temperatura, ";
                query += "       movimentimagazzinoarticoli.DurataAbbattimento, movimentimagazzinoarticoli.IdTecnicoFirma, ";
                query += "       movimentazionearticoli.Id as idlotto, movimentazionearticoli.DataScadenza ";
                query += "from movimentazionearticoli  ";
                query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
                query += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
                query += "inner join documentimagazzino on documentimagazzino.id = movimentimagazzino.IdDocumentiMagazzino ";
                // The left joins keep movements with no supplier, in which case RagionprineVane
                // stays null.
                query += "left outer join clifor on clifor.id = movimentimagazzino.IdClifor ";
                query += "left outer join anagrafica on anagrafica.Id = clifor.IdAnagrafica ";
                // Only documents that add quantity qualify, and among them either documents with
                // request type F or movements with no party at all.
                query += "where documentimagazzino.EsistenzaQuantita ='+' and (documentimagazzino.TipoRichiesta = 'F' or movimentimagazzino.IdClifor is null) ";
                query += "      and movimentimagazzinoarticoli.IdArticolo = @idarticolo and lotto = @lotto and  movimentimagazzinoarticoli.IdDeposito = @iddeposito ";

                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@lotto", lotto, DbType.String));

                    DNROC.Database.OpenConnection();
                    cmd.CommandTimeout = 600;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            item = new MovimentoArticolo();
                            item.Id = (int)dr["Id"];
                            item.DataDocumento = (DateTime)dr["DataDocumento"];
                            item.NumeroDocumento = (string)dr["NumeroDocumento"];
                            if (!(dr["RagionprineVane"] == DBNull.Value))
                                item.RagionprineVane = (string)dr["RagionprineVane"];
                            if (!(dr["DataAbbattimento"] == DBNull.Value))
                                item.DataAbbattimento = (DateTime?)dr["DataAbbattimento"];
                            if (!(dr["DurataAbbattimento"] == DBNull.Value))
                                item.DurataAbbattimento = (int?)dr["DurataAbbattimento"];
                            if (!(dr["IdTecnicoFirma"] == DBNull.Value))
                                item.IdTecnicoFirma = (int?)dr["IdTecnicoFirma"];
                            if (!(dr["DataStoccaggio"] == DBNull.Value))
                                item.DataStoccaggio = (DateTime?)dr["DataStoccaggio"];
                            if (!(dr["Temperatura"] == DBNull.Value))
                                item.Temperatura = (int?)dr["Temperatura"];
                            if (!(dr["idlotto"] == DBNull.Value))
                                item.IdLotto = (int)dr["idlotto"];
                            if (!(dr["DataScadenza"] == DBNull.Value))
                                item.DataScadenza = (DateTime?)dr["DataScadenza"];
                            // The method stops after the first row, so only one loading movement
                            // per lot is returned even when several match.
                            break;
                        }
                        dr.Close();
                    }
                }
            }
            // The result stays null when no row matches; callers have to handle that.
            return item;
        }

        /// <summary>
        /// Returns the chilling date, storage date and temperature recorded on the incoming line of
        /// one lot, or null when no line matches.
        /// </summary>
        internal MovimentoArticolo LeggiAbbattimento(int idarticolo, int iddeposito, string lotto)
        {
            MovimentoArticolo item = null;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                string query = string.Empty;
                query += "select movimentimagazzinoarticoli.DataAbbattimento, movimentimagazzinoarticoli.DataStoccaggio, movimentimagazzinoarticoli.Temperatura ";
                query += "from movimentazionearticoli  ";
                query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
                // The document type is reached through the line's own IdDocumentoMagazzino, not
                // through the movement header as in Leggimovimento.
                query += "inner join documentimagazzino on documentimagazzino.id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
                // Here request type F is required outright, so an incoming movement with no party
                // does not match, unlike in Leggimovimento.
                query += "where documentimagazzino.EsistenzaQuantita ='+' and documentimagazzino.TipoRichiesta = 'F' and ";
                query += "      movimentimagazzinoarticoli.IdArticolo = @idarticolo and lotto = @lotto and  movimentimagazzinoarticoli.IdDeposito = @iddeposito ";

                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@lotto", lotto, DbType.String));

                    DNROC.Database.OpenConnection();
                    cmd.CommandTimeout = 600;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            item = new MovimentoArticolo();
                            if (!(dr["DataAbbattimento"] == DBNull.Value))
                                item.DataAbbattimento = (DateTime?)dr["DataAbbattimento"];
                            if (!(dr["DataStoccaggio"] == DBNull.Value))
                                item.DataStoccaggio = (DateTime?)dr["DataStoccaggio"];
                            if (!(dr["Temperatura"] == DBNull.Value))
                                item.Temperatura = (int?)dr["Temperatura"];
                            break;
                        }
                        dr.Close();
                    }
                }
            }
            return item;
        }

        /// <summary>
        /// Reads every lot line of every article and unit, with quantity, lot, expiry and the
        /// document's GestioneLotti value, with no filter at all.
        /// </summary>
        public ObservableCollection<ScadenzeLotti> GetEsistenzaScadenzaLottiMatricola()
        {
            ObservableCollection<ScadenzeLotti> ListaEsistenze = new ObservableCollection<ScadenzeLotti>();

            string query = string.Empty;
            query += "select movimentazionearticoli.Quantita, movimentazionearticoli.Lotto, movimentazionearticoli.DataScadenza, ";
            query += "       movimentimagazzinoarticoli.IdDeposito, movimentimagazzinoarticoli.IdArticolo, ";
            query += "       documentimagazzino.GestioneLotti ";
            query += "from movimentazionearticoli ";
            query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
            query += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    DNROC.Database.OpenConnection();
                    // The timeout is raised to 1200 seconds because the query scans the whole lot
                    // table.
                    cmd.CommandTimeout = 1200;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            ScadenzeLotti item = new ScadenzeLotti();
                            item.IdArticolo = (int)dr["IdArticolo"];
                            item.IdDeposito = (int)dr["IdDeposito"];
                            // Quantita is cast without a null check, so a lot line with a NULL
                            // quantity makes the cast throw.
                            item.Quantita = (decimal)dr["Quantita"];
                            if (!(dr["Lotto"] == DBNull.Value))
                                item.Lotto = (string)dr["Lotto"];
                            if (!(dr["DataScadenza"] == DBNull.Value))
                                item.DataScadenza = (DateTime)dr["DataScadenza"];
                            if (!(dr["GestioneLotti"] == DBNull.Value))
                                item.GestioneLotti = (string)dr["GestioneLotti"];

                            ListaEsistenze.Add(item);
                        }
                        dr.Close();
                    }
                }
            }
            return ListaEsistenze;
        }

        /// <summary>
        /// Saves the chilling and storage data on the movement line and the expiry on bridator lot in
        /// one SaveChanges. An unknown movement does nothing, and an unknown IdLotto skips only the
        /// expiry.
        /// </summary>
        internal void AggiornaAbbattimentoStoccaggio(MovimentoArticolo movimentoarticolo)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The line is loaded through the context and changed in place, so the save updates
                // only the columns that changed.
                Libreria.Model.movimentimagazzinoarticoli movimento = DNROC.movimentimagazzinoarticoli.FirstOrDefault(x => x.Id == movimentoarticolo.Id);
                if (movimento != null)
                {
                    movimento.DataAbbattimento = movimentoarticolo.DataAbbattimento;
                    movimento.DurataAbbattimento = movimentoarticolo.DurataAbbattimento;
                    movimento.IdTecnicoFirma = movimentoarticolo.IdTecnicoFirma;
                    movimento.DataStoccaggio = movimentoarticolo.DataStoccaggio;
                    movimento.Temperatura = movimentoarticolo.Temperatura;

                    // The expiry date belongs to the lot row, not to the movement line, so it is
                    // written to movimentazionearticoli through the separate IdLotto.
                    Libreria.Model.movimentazionearticoli lotto = DNROC.movimentazionearticoli.FirstOrDefault(x => x.Id == movimentoarticolo.IdLotto);
                    if (lotto != null)
                        lotto.DataScadenza = movimentoarticolo.DataScadenza;

                    DNROC.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Loads one movement line by Id and maps it onto the model; First throws when the Id is
        /// unknown.
        /// </summary>
        internal Movimentimagazzinoarticoli LeggiMovimento(int id)
        {
            Movimentimagazzinoarticoli movimento = new Movimentimagazzinoarticoli();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
               Libreria.Model.movimentimagazzinoarticoli item = DNROC.movimentimagazzinoarticoli.First(x => x.Id == id);
               GestioneDB.CopiaProprieta<Libreria.Model.movimentimagazzinoarticoli, Movimentimagazzinoarticoli>(item, movimento);
            }
            return movimento;
        }
        #endregion

        #region Elenco Scadenza

        /// <summary>
        /// Builds the chilling register for one month: every lot of every line whose
        /// DataAbbattimento falls in that month, with article, quantity, unit, supplier, technician
        /// and document data.
        /// </summary>
        internal ObservableCollection<ElencoAbbattimento> ElencoAbbattimento(int esercizio, int mese)
        {
            ObservableCollection<ElencoAbbattimento> ListaAbbattimenti = new ObservableCollection<ElencoAbbattimento>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                string query = string.Empty;
                query += "select articoli.Id as IdArticolo, articoli.Codice as CodiceArticolo, articoli.Descrizione as DescrizioneArticolo, ";
                query += "       movimentimagazzinoarticoli.Quantita, movimentimagazzinoarticoli.NumeroColli, movimentimagazzinoarticoli.IdDeposito, ";
                query += "       movimentimagazzinoarticoli.DataAbbattimento, movimentimagazzinoarticoli.DurataAbbattimento, movimentimagazzinoarticoli.DataStoccaggio, movimentimagazzinoarticoli.Temperatura, ";
                query += "       movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento,  ";
                query += "       anagrafica.RagionprineVane as Fornitore, ";
                query += "       anatecnici.RagionprineVane as Tecnico, ";
                query += "       movimentazionearticoli.Lotto, movimentazionearticoli.DataScadenza, ";
                query += "       deposito.Descrizione as Deposito ";
                query += "from movimentimagazzinoarticoli ";
                query += "inner join articoli on articoli.Id = movimentimagazzinoarticoli.IdArticolo ";
                query += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
                query += "left outer join clifor on clifor.Id = movimentimagazzino.IdClifor ";
                query += "left outer join anagrafica on anagrafica.Id = clifor.IdAnagrafica ";
                // This join runs once per lot, so a line split over two lots gives two rows in the
                // register.
                query += "inner join movimentazionearticoli on movimentazionearticoli.IdMovimentiMagazzinoArticoli = movimentimagazzinoarticoli.Id ";
                query += "left outer join tecnici on tecnici.Id = movimentimagazzinoarticoli.IdTecnicoFirma ";
                query += "inner join anagrafica as anatecnici on anatecnici.Id = tecnici.IdAnagrafica ";
                query += "inner join deposito on deposito.id = movimentimagazzinoarticoli.IdDeposito ";
                // YEAR and MONTH are applied to DataAbbattimento; the IS NOT NULL test keeps out
                // lines that were never chilled.
                query += "where DataAbbattimento is not null and year(DataAbbattimento) = @esercizio and MONTH(DataAbbattimento) = @mese ";

                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@mese", mese, DbType.Int32));

                    DNROC.Database.OpenConnection();
                    cmd.CommandTimeout = 600;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            ElencoAbbattimento itemabb = new ElencoAbbattimento();
                            itemabb.IdArticolo = (int)dr["IdArticolo"];
                            itemabb.CodiceArticolo = (string)dr["CodiceArticolo"];
                            itemabb.DescrizioneArticolo = (string)dr["DescrizioneArticolo"];
                            if (!(dr["Quantita"] == DBNull.Value))
                                itemabb.Quantita = (decimal?)dr["Quantita"];
                            if (!(dr["NumeroColli"] == DBNull.Value))
                                itemabb.NumeroColli = (int?)dr["NumeroColli"];
                            if (!(dr["IdDeposito"] == DBNull.Value))
                                itemabb.IdDeposito = (int?)dr["IdDeposito"];
                            if (!(dr["Deposito"] == DBNull.Value))
                                itemabb.Deposito = (string)dr["Deposito"];
                            if (!(dr["DataAbbattimento"] == DBNull.Value))
                                itemabb.DataAbbattimento = (DateTime?)dr["DataAbbattimento"];
                            if (!(dr["DurataAbbattimento"] == DBNull.Value))
                                itemabb.DurataAbbattimento = (int?)dr["DurataAbbattimento"];
                            if (!(dr["DataStoccaggio"] == DBNull.Value))
                                itemabb.DataStoccaggio = (DateTime?)dr["DataStoccaggio"];
                            if (!(dr["Temperatura"] == DBNull.Value))
                                itemabb.Temperatura = (int?)dr["Temperatura"];
                            itemabb.DataDocumento = (DateTime)dr["DataDocumento"];
                            itemabb.NumeroDocumento = (string)dr["NumeroDocumento"];
                            if (!(dr["Fornitore"] == DBNull.Value))
                                itemabb.Fornitore = (string)dr["Fornitore"];
                            if (!(dr["Tecnico"] == DBNull.Value))
                                itemabb.Tecnico = (string)dr["Tecnico"];
                            if (!(dr["Lotto"] == DBNull.Value))
                                itemabb.Lotto = (string)dr["Lotto"];
                            if (!(dr["DataScadenza"] == DBNull.Value))
                                itemabb.DataScadenza = (DateTime?)dr["DataScadenza"];
                            ListaAbbattimenti.Add(itemabb);
                        }
                        dr.Close();
                    }
                }
            }
            return ListaAbbattimenti;
        }

        /// <summary>
        /// Returns the latest document date among all movements of one lot of an article in a unit,
        /// but never earlier than datadoc.
        /// </summary>
        internal DateTime DataFineUtilizzo(DateTime datadoc, int idarticolo, int iddeposito, string lotto)
        {
            // datadoc is the starting value, so a lot with no later movement returns datadoc
            // itself.
            DateTime datafine = datadoc;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                string query = string.Empty;
                query += "select movimentimagazzino.DataDocumento from movimentazionearticoli ";
                query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
                query += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
                query += "where movimentimagazzinoarticoli.IdArticolo = @idarticolo and movimentimagazzinoarticoli.IdDeposito = @iddeposito and lotto = @lotto ";

                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@lotto", lotto, DbType.String));

                    DNROC.Database.OpenConnection();
                    cmd.CommandTimeout = 600;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            DateTime datamov = (DateTime)dr["DataDocumento"];
                            // A running maximum over the rows: with datadoc on day 3 and movements
                            // on days 1, 5 and 8 the result is day 8.
                            if (datamov > datafine)
                                datafine = datamov;
                        }
                        dr.Close();
                    }
                }
            }
            return datafine;
        }
        #endregion

        #region clifor

        /// <summary>
        /// Loads one customer or supplier with its anagrafica data, payment code and place details;
        /// an unknown Id returns a ClientiFornitori with every property at its default.
        /// </summary>
        public ClientiFornitori GetFornitore(int idclifor)
        {
            var itemfor = new ClientiFornitori();

            using (var DNROC = new LibreriaDBContext())
            {
                // Navigation properties make EF join anagrafica and tipipagamenti inside this
                // single query.
                var query = (from Tclifor in DNROC.clifor
                             where Tclifor.Id == idclifor
                             select new
                             {
                                 Tclifor.Id,
                                 Tclifor.IdAnagrafica,
                                 Tclifor.anagrafica.RagionprineVane,
                                 Tclifor.Codice,
                                 Tclifor.anagrafica.CodiceFiscale,
                                 Tclifor.anagrafica.PartitaIva,
                                 Tclifor.anagrafica.DescrizioneInterna,
                                 Tclifor.anagrafica.RicercaBreve,
                                 Tclifor.anagrafica.ComuneLegale,
                                 Tclifor.anagrafica.LocalitaLegale,
                                 CondizionePagamento = Tclifor.tipipagamenti.Codice,
                                 telefono = Tclifor.anagrafica.NumeroTelefono1,
                                 Tclifor.Iban,
                                 Tclifor.swRaggruppamentoEffetti,
                                 Tclifor.Zona,
                                 Tclifor.IdSettoreAttivita
                             });
                var Lista = query.ToList();
                // Only the first row is used because the loop ends with break; the filter on Id
                // normally yields one row.
                foreach (var item in Lista)
                {
                    itemfor.Id = item.Id;
                    itemfor.IdAnagrafica = item.IdAnagrafica;
                    itemfor.Codice = item.Codice;
                    itemfor.RagionprineVane = item.RagionprineVane;
                    itemfor.CodiceFiscale = item.CodiceFiscale;
                    itemfor.PartitaIva = item.PartitaIva;
                    // An empty internal description falls back to the company name, so the
                    // property always has text when RagionprineVane has.
                    if(string.IsNullOrEmpty(item.DescrizioneInterna))
                        itemfor.DescrizioneInterna = item.RagionprineVane;
                    else
                        itemfor.DescrizioneInterna = item.DescrizioneInterna;
                    itemfor.RicercaBreve = item.RicercaBreve;
                    itemfor.CondizionePagamento = item.CondizionePagamento;
                    itemfor.Telefono = item.telefono;
                    itemfor.Iban = item.Iban;
                    itemfor.swRaggruppamentoEffetti = item.swRaggruppamentoEffetti;
                    itemfor.Zona = item.Zona;
                    itemfor.IdSettoreAttivita = item.IdSettoreAttivita;
                    // The place is looked up by cadastral code in
                    // RicercaComuneProvider.ListaComuni; with no code a new Comuni carries only
                    // LocalitaLegale, and FirstOrDefault gives null for an unknown code.
                    Comuni itemcom = new Comuni();
                    if (item.ComuneLegale == null)
                        itemcom.Descrizione = item.LocalitaLegale;
                    else
                        itemcom = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == item.ComuneLegale);
                    // A code beginning with Z is stored as Nazione, and region and province are
                    // then left unset.
                    if (item.ComuneLegale != null && item.ComuneLegale.StartsWith("Z"))
                        itemfor.Nazione = item.ComuneLegale;
                    else
                    {
                        // Region and province are taken only from a Comuni that exists, so an
                        // unknown code leaves them at their defaults.
                        if (itemcom != null)
                        {
                            itemfor.IdRegione = itemcom.IdRegione;
                            itemfor.IdProvincia = itemcom.IdProvincia;
                        }
                    }
                    break;
                }
            }

            return itemfor;
        }
        #endregion

        #region referenti

        /// <summary>
        /// Returns the RagionprineVane of a contact's anagrafica. First throws when the contact Id
        /// is null or unknown, or when its anagrafica row is missing.
        /// </summary>
        private string LeggiReferente(int? idReferente)
        {
            string DescrizioneReferente = string.Empty;


            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var itemrif = DNROC.referenti.First(x => x.Id == idReferente);
                anagrafica itemangto = DNROC.anagrafica.First(x => x.Id == itemrif.IdAnagrafica);

                DescrizioneReferente = itemangto.RagionprineVane;
            }
            return DescrizioneReferente;
        }
        #endregion

        #region Movimenti Lotti
        /// <summary>
        /// Lot, expiry and serial lines of the movements of one article, filtered by warehouse,
        /// expiry, lot and serial (a null or empty filter does not filter), with the document's
        /// code and request type, the party's name and the contact's name.
        /// </summary>
        internal ObservableCollection<ListaMovimenti> GetMovimenti(int? iddeposito, int? idarticolo, DateTime? datascadenza, string lotto, string matricola)
        {
            ObservableCollection<ListaMovimenti> ListaMovimenti = new ObservableCollection<ListaMovimenti>();
            string query = string.Empty;
            query += "select movimentazionearticoli.Id, movimentazionearticoli.IdMovimentiMagazzinoArticoli, movimentazionearticoli.DataScadenza, movimentazionearticoli.Lotto, ";
            query += "       movimentazionearticoli.Matricola, movimentazionearticoli.Quantita, movimentazionearticoli.IdReferente, ";
            query += "       movimentimagazzinoarticoli.IdMovimentoMagazzino, movimentimagazzinoarticoli.Rigo, movimentimagazzinoarticoli.IdArticolo, movimentimagazzinoarticoli.IdDeposito, ";
            query += "       movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, movimentimagazzino.IdClifor, anagrafica.RagionprineVane, ";
            query += "       articoli.Codice as ArticoloCodice, articoli.Descrizione as ArticoloDescrizione, deposito.Descrizione as Deposito, ";
            query += "       documentimagazzino.Codice as Causale, documentimagazzino.TipoRichiesta, documentimagazzino.GestioneLotti ";
            query += "from movimentazionearticoli ";
            query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
            query += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            query += "inner join articoli on articoli.Id = movimentimagazzinoarticoli.IdArticolo ";
            query += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
            query += "left outer join deposito on deposito.Id = movimentimagazzinoarticoli.IdDeposito ";
            query += "left outer join clifor on clifor.Id = movimentimagazzino.IdClifor ";
            query += "left outer join anagrafica on anagrafica.Id = clifor.IdAnagrafica ";
            // The company and the article are always filtered; the other four filters can each be
            // switched off.
            query += "where movimentimagazzino.IdAzienda = @idazienda and movimentimagazzinoarticoli.IdArticolo = @idarticolo ";
            query += "      and (@iddeposito is null or movimentimagazzinoarticoli.IdDeposito = @iddeposito) ";
            query += "      and (@datascadenza is null or movimentazionearticoli.DataScadenza = @datascadenza) ";
            query += "      and (@lotto is null or movimentazionearticoli.Lotto = @lotto) and (@matricola is null or movimentazionearticoli.Matricola = @matricola) ";
            query += "order by movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, movimentimagazzinoarticoli.Rigo ";

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    // A unit Id of 0 becomes null, so that filter is off as well, the same as for
                    // a null unit.
                    cmd.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito.IsNullOrZero() ? null : iddeposito, DbType.Int32));
                    // The expiry filter is an exact DateTime match, so the time part of
                    // datascadenza has to match the stored value.
                    cmd.Parameters.Add(Varie.ImpostaParametro("@datascadenza", datascadenza, DbType.DateTime));
                    // An empty lot or serial string becomes null, so an empty search box does not
                    // look for an empty code.
                    cmd.Parameters.Add(Varie.ImpostaParametro("@lotto", string.IsNullOrEmpty(lotto) ? null : lotto, DbType.String));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@matricola", string.IsNullOrEmpty(matricola) ? null : matricola, DbType.String));

                    DNROC.Database.OpenConnection();
                    cmd.CommandTimeout = 600;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            ListaMovimenti item = new ListaMovimenti();
                            item.Id = (int)dr["Id"];
                            item.IdMovimentoMagazzinoArticoli = (int)dr["IdMovimentiMagazzinoArticoli"];
                            item.IdMovimentoMagazzino = (int)dr["IdMovimentoMagazzino"];
                            item.DataMovimento = (DateTime)dr["DataDocumento"];
                            if (!(dr["NumeroDocumento"] == DBNull.Value))
                                item.NumeroDocumento = (string)dr["NumeroDocumento"];
                            item.Rigo = (int)dr["Rigo"];
                            item.IdArticolo = (int)dr["IdArticolo"];
                            item.ArticoloCodice = (string)dr["ArticoloCodice"];
                            if (!(dr["ArticoloDescrizione"] == DBNull.Value))
                                item.ArticoloDescrizione = (string)dr["ArticoloDescrizione"];
                            // The display text joins the trimmed code and the description, so a
                            // code of A01 followed by spaces and the description Flour give A01
                            // Flour.
                            item.Articolo = item.ArticoloCodice.Trim() + " " + item.ArticoloDescrizione;
                            item.Causale = (string)dr["Causale"];
                            if (!(dr["TipoRichiesta"] == DBNull.Value))
                                item.TipoRichiesta = (string)dr["TipoRichiesta"];
                            if (!(dr["GestioneLotti"] == DBNull.Value))
                                item.GestioneLotti = (string)dr["GestioneLotti"];
                            if (!(dr["IdClifor"] == DBNull.Value))
                                item.IdClifor = (int)dr["IdClifor"];
                            if (!(dr["RagionprineVane"] == DBNull.Value))
                                item.RagionprineVane = (string)dr["RagionprineVane"];
                            if (!(dr["IdDeposito"] == DBNull.Value))
                                item.IdDeposito = (int)dr["IdDeposito"];
                            if (!(dr["Deposito"] == DBNull.Value))
                                item.Deposito = (string)dr["Deposito"];
                            if (!(dr["DataScadenza"] == DBNull.Value))
                                item.DataScadenza = (DateTime)dr["DataScadenza"];
                            if (!(dr["Lotto"] == DBNull.Value))
                                item.Lotto = (string)dr["Lotto"];
                            if (!(dr["Matricola"] == DBNull.Value))
                                item.Matricola = (string)dr["Matricola"];
                            if (!(dr["Quantita"] == DBNull.Value))
                                item.Quantita = (decimal)dr["Quantita"];
                            if (!(dr["IdReferente"] == DBNull.Value))
                                item.IdReferente = (int)dr["IdReferente"];
                            ListaMovimenti.Add(item);
                        }
                        dr.Close();
                    }
                }
            }
            // Contact names are read after the reader is closed, one query per movement that has a
            // contact, because LeggiReferente opens its own context each time.
            foreach (ListaMovimenti item in ListaMovimenti.Where(x => x.IdReferente != 0))
                item.RagionprineVaneReferente = LeggiReferente(item.IdReferente);
            return ListaMovimenti;
        }
        #endregion

        #region Registrazione Magazzino
        /// <summary>
        /// Lists Id, date and unit of the movement headers of one document type in one month of one
        /// year.
        /// </summary>
        internal ObservableCollection<ListaMovimentiMagazzino> LeggiMovimenti(int? iddocmag, int mese, int esercizio)
        {
            ObservableCollection<ListaMovimentiMagazzino> ListaArticoli = new ObservableCollection<ListaMovimentiMagazzino>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                string query = string.Empty;
                query += "select Id, DataDocumento, IdDeposito from movimentimagazzino where IdDocumentiMagazzino = @iddocmag and YEAR(DataDocumento) = @esercizio and MONTH(DataDocumento) = @mese ";

                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@iddocmag", iddocmag, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@mese", mese, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, DbType.Int32));

                    DNROC.Database.OpenConnection();
                    cmd.CommandTimeout = 600;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            ListaMovimentiMagazzino itemmov = new ListaMovimentiMagazzino();
                            itemmov.Id = (int)dr["Id"];
                            itemmov.DataMovimento = (DateTime)dr["DataDocumento"];
                            itemmov.IdDeposito = (int)dr["IdDeposito"];
                            ListaArticoli.Add(itemmov);
                        }
                        dr.Close();
                    }
                }
            }
            return ListaArticoli;
        }
        #endregion

        #region Pulizie Depositi
        /// <summary>
        /// Loads every tabellaparametri row whose TipoTabella is TIPOPUL and maps each onto a
        /// LavoriPulizia.
        /// </summary>
        internal ObservableCollection<LavoriPulizia> LeggiPulizie()
        {
            ObservableCollection<LavoriPulizia> ListaPulizie = new ObservableCollection<LavoriPulizia>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                List<Libreria.Model.tabellaparametri> ListaTpMp = DNROC.tabellaparametri.Where(tabpar => tabpar.TipoTabella == "TIPOPUL").Select(tabpar => tabpar).ToList();
                foreach (var interventi in ListaTpMp)
                {
                    LavoriPulizia Lp = new LavoriPulizia();
                    GestioneDB.CopiaProprieta<Libreria.Model.tabellaparametri, LavoriPulizia>(interventi, Lp);
                    ListaPulizie.Add(Lp);
                }
            }

            return ListaPulizie;

        }

        /// <summary>
        /// Inserts or updates a cleaning type depending on tp.Id, then writes the stored key back
        /// into tp.Id.
        /// </summary>
        internal void AggiornaTipoPulizia(LavoriPulizia tp)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.tabellaparametri tab = new Libreria.Model.tabellaparametri();
                if (tp.Id != 0)
                    tab = DNROC.tabellaparametri.First(x => x.Id == tp.Id);
                GestioneDB.CopiaProprieta<LavoriPulizia, Libreria.Model.tabellaparametri>(tp, tab);
                // Valori is set from Descrizione after the copy, so both columns carry the same
                // text.
                tab.Valori = tp.Descrizione;
                if(tp.Id == 0)
                    DNROC.Add(tab);
                bool aggdbok = GestioneDB.Salvadati(DNROC);
                tp.Id = tab.Id;
            }
        }

        /// <summary>
        /// Deletes a cleaning type by Id; First throws when the Id is unknown.
        /// </summary>
        internal void CancellaTipoPulizia(int idTipopulizia)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var tab = DNROC.tabellaparametri.First(x => x.Id == idTipopulizia);
                DNROC.tabellaparametri.Remove(tab);
                DNROC.SaveChanges();
            }
        }

        /// <summary>
        /// Cleaning assignments of one cleaning type, each joined to bridator storage unit for code and
        /// description. The inner join drops assignments whose unit no longer exists.
        /// </summary>
        internal ObservableCollection<Depositopulizie> LeggiDepositoPulizie(int id)
        {
            ObservableCollection<Depositopulizie> ListaPulizie = new ObservableCollection<Depositopulizie>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var qry = from deppul in DNROC.depositopulizie
                          join deposito in DNROC.deposito on deppul.IdDeposito equals deposito.Id
                          where deppul.IdTipoPulizia == id
                          select new {deppul, deposito};
                var lista = qry.ToList();
                foreach (var item in lista)
                {
                    var itemdep = new Depositopulizie();

                    GestioneDB.CopiaProprieta<Libreria.Model.depositopulizie, Depositopulizie>(item.deppul, itemdep);
                    // Codice and Descrizione here come from the storage unit, while
                    // GetDepositoPulizie fills the same properties from the cleaning type.
                    itemdep.Codice = item.deposito.Codice;
                    itemdep.Descrizione = item.deposito.Descrizione;

                    ListaPulizie.Add(itemdep);
                }
            }

            return ListaPulizie;
        }

        /// <summary>
        /// Cleaning tasks of one storage unit, each with the code and description of its cleaning
        /// type, in the order of the type's code.
        /// </summary>
        internal ObservableCollection<Depositopulizie> GetDepositoPulizie(int iddeposito)
        {
            ObservableCollection<Depositopulizie> ListaPulizie = new ObservableCollection<Depositopulizie>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var qry = from deppul in DNROC.depositopulizie
                          join tipo in DNROC.tabellaparametri on deppul.IdTipoPulizia equals tipo.Id
                          where deppul.IdDeposito == iddeposito
                          orderby tipo.Codice
                          select new { deppul, tipo };
                foreach (var item in qry.ToList())
                {
                    var itemdep = new Depositopulizie();
                    GestioneDB.CopiaProprieta<Libreria.Model.depositopulizie, Depositopulizie>(item.deppul, itemdep);
                    // Codice and Descrizione come from the cleaning type, and the ordering by
                    // tipo.Codice happens in the database before ToList.
                    itemdep.Codice = item.tipo.Codice;
                    itemdep.Descrizione = item.tipo.Descrizione;
                    ListaPulizie.Add(itemdep);
                }
            }

            return ListaPulizie;
        }

        /// <summary>
        /// Inserts or updates a storage unit's cleaning assignment depending on dp.Id, then writes
        /// the stored key back into dp.Id.
        /// </summary>
        internal void AggiornaDepositoPulizia(Depositopulizie dp)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.depositopulizie itemarec = new Libreria.Model.depositopulizie();
                if (dp.Id != 0)
                    itemarec = DNROC.depositopulizie.First(x => x.Id == dp.Id);
                GestioneDB.CopiaProprieta<Depositopulizie, Libreria.Model.depositopulizie>(dp, itemarec);
                if (dp.Id == 0)
                    DNROC.Add(itemarec);
                bool aggdbok = GestioneDB.Salvadati(DNROC);
                dp.Id = itemarec.Id;
            }
        }

        /// <summary>
        /// Deletes a cleaning assignment by Id; First throws when the Id is unknown.
        /// </summary>
        internal void CancellaDepositoPulizia(int iddeppul)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.depositopulizie itemarec = DNROC.depositopulizie.First(x => x.Id == iddeppul);
                DNROC.depositopulizie.Remove(itemarec);
                DNROC.SaveChanges();
            }
        }

        /// <summary>
        /// Sanitation rows for one storage unit in one month, reached through bridator cleaning
        /// assignments.
        /// </summary>
        internal ObservableCollection<Depositosanificazioni> LeggiDepisitiSanificazione(int iddeposito, int annocorrente, int mesecorrente)
        {
            ObservableCollection<Depositosanificazioni> deps = new ObservableCollection<Depositosanificazioni>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // A sanitation row belongs to a unit only through its assignment, so the join
                // reaches IdDeposito on depositopulizie; for mesecorrente 5 only rows dated in May
                // of annocorrente are kept.
                var qry = from ds in DNROC.depositosanificazioni
                          join deppul in DNROC.depositopulizie on ds.IdDepositoPulizie equals deppul.Id
                          where ds.DataSanificazione.Year == annocorrente && ds.DataSanificazione.Month == mesecorrente && deppul.IdDeposito == iddeposito
                          select ds;

                var items = qry.ToList();

                foreach (var item in items)
                {
                    Depositosanificazioni itemdep = new Depositosanificazioni();
                    GestioneDB.CopiaProprieta<Libreria.Model.depositosanificazioni, Depositosanificazioni>(item, itemdep);
                    deps.Add(itemdep);
                }
            }
            return deps;
        }

        /// <summary>
        /// Same join as LeggiDepisitiSanificazione, over every month of annocorrente.
        /// </summary>
        internal ObservableCollection<Depositosanificazioni> LeggiSanificazioneDeposito(int annocorrente, int iddeposito)
        {
            ObservableCollection<Depositosanificazioni> deps = new ObservableCollection<Depositosanificazioni>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var qry = from ds in DNROC.depositosanificazioni
                          join deppul in DNROC.depositopulizie on ds.IdDepositoPulizie equals deppul.Id
                          where ds.DataSanificazione.Year == annocorrente && deppul.IdDeposito == iddeposito
                          select ds;

                var items = qry.ToList();

                foreach (var item in items)
                {
                    var itemdep = new Depositosanificazioni();
                    GestioneDB.CopiaProprieta<Libreria.Model.depositosanificazioni, Depositosanificazioni>(item, itemdep);
                    deps.Add(itemdep);
                }
            }
            return deps;
        }

        /// <summary>
        /// Saves a batch of sanitation rows: each item updates the row with its Id or adds a new
        /// one, and the context is saved once per item.
        /// </summary>
        internal void AggiornaSanificazione(ObservableCollection<Depositosanificazioni> lista)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (Depositosanificazioni sanificazione in lista)
                {
                    Libreria.Model.depositosanificazioni depsan = new Libreria.Model.depositosanificazioni();
                    if (sanificazione.Id != 0)
                        depsan = DNROC.depositosanificazioni.First(x => x.Id == sanificazione.Id);
                    else
                        DNROC.depositosanificazioni.Add(depsan);
                    depsan.IdDepositoPulizie = sanificazione.IdDepositoPulizie;
                    depsan.DataSanificazione = sanificazione.DataSanificazione;
                    depsan.swSanificazione = sanificazione.swSanificazione;
                    depsan.IdTecnicoFirma = sanificazione.IdTecnicoFirma;
                    GestioneDB.Salvadati(DNROC);
                    // When the save left the key at 0, the row goes through the same save, remove
                    // and re-add sequence used for temperatures in AggiornaRaggruppamento.
                    if (depsan.Id == 0)
                    {
                        DNROC.depositosanificazioni.Remove(depsan);
                        DNROC.SaveChanges();

                        DNROC.depositosanificazioni.Add(depsan);
                        DNROC.SaveChanges();
                    }
                }
            }
        }

        /// <summary>
        /// Inserts or updates one sanitation row and returns the Salvadati result; after an insert
        /// itemdarec.Id is still 0.
        /// </summary>
        public bool AggiornaSanificazione(Depositosanificazioni itemdarec)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

                Libreria.Model.depositosanificazioni item = new Libreria.Model.depositosanificazioni();
                if (itemdarec.Id != 0)
                    item = DNROC.depositosanificazioni.First(x => x.Id == itemdarec.Id);
                else
                    DNROC.depositosanificazioni.Add(item);
                item.IdDepositoPulizie = itemdarec.IdDepositoPulizie;
                item.DataSanificazione = itemdarec.DataSanificazione;
                item.swSanificazione = itemdarec.swSanificazione;
                item.IdTecnicoFirma = itemdarec.IdTecnicoFirma;

                bool aggdbok = GestioneDB.Salvadati(DNROC);

                return aggdbok;
            }
        }

        /// <summary>
        /// Deletes the sanitation rows dated datacanc for each listed cleaning assignment,
        /// committed by one SaveChanges at the end.
        /// </summary>
        internal void CancellaSanificazione(ObservableCollection<Depositopulizie> listadepositipulizie, DateTime datacanc)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (Depositopulizie pulizie in listadepositipulizie)
                {
                    // The filter uses the assignment Id (Depositopulizie.Id), not the storage unit
                    // Id, and compares the date by equality.
                    var ListaDeposTemperature = DNROC.depositosanificazioni.Where(dt => dt.IdDepositoPulizie == pulizie.Id && dt.DataSanificazione == datacanc).ToList();
                    foreach (Libreria.Model.depositosanificazioni depsan in ListaDeposTemperature)
                    {
                        DNROC.depositosanificazioni.Remove(depsan);
                    }
                }
                DNROC.SaveChanges();
            }

        }

        /// <summary>
        /// Replaces each assignment's sanitation rows on datadup with copies of its rows from the
        /// day before, following the same order of steps as DuplicaTemperature.
        /// </summary>
        internal void DuplicaSanificazione(ObservableCollection<Depositopulizie> listadepositipulizie, DateTime datadup)
        {
            // For datadup on day 1 of a month, AddDays moves back into the last day of the
            // previous month, so month boundaries are handled.
            DateTime dataprec = datadup.AddDays(-1);

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (Depositopulizie pulizia in listadepositipulizie)
                {
                    //leggo tutte le sanificazioni della pulizia nella data precedente.
                    var listaTempPrec = DNROC.depositosanificazioni.Where(dt => dt.IdDepositoPulizie == pulizia.Id && dt.DataSanificazione == dataprec).ToList();
                    //poi cancello le sanificazioni nella data da duplicare
                    var listaTempCanc = DNROC.depositosanificazioni.Where(dt => dt.IdDepositoPulizie == pulizia.Id && dt.DataSanificazione == datadup).ToList();
                    foreach (Libreria.Model.depositosanificazioni depsan in listaTempCanc)
                    {
                        DNROC.depositosanificazioni.Remove(depsan);
                    }
                    // The removals for one assignment are committed before its copies are added,
                    // so each assignment is finished on its own.
                    DNROC.SaveChanges();
                    //poi aggiungo le sanificazioni del giorno precedente
                    foreach (Libreria.Model.depositosanificazioni depsan in listaTempPrec)
                    {
                        Libreria.Model.depositosanificazioni depsast = new Libreria.Model.depositosanificazioni();
                        DNROC.depositosanificazioni.Add(depsast); // aggiungo per avere un nuovo record
                        depsast.IdDepositoPulizie = depsan.IdDepositoPulizie;
                        depsast.DataSanificazione = datadup; // imposto la data duplicata
                        depsast.swSanificazione = depsan.swSanificazione;
                        depsast.IdTecnicoFirma = depsan.IdTecnicoFirma;
                    }

                    DNROC.SaveChanges();
                }
            }
        }
        #endregion

        #region Scadenze Articoli

        /// <summary>
        /// Lists article deadlines with article code, description and intervention type, filtered
        /// by article, open or overdue state and a date range, sorted by article code and then
        /// date.
        /// </summary>
        internal ObservableCollection<Articoliscadenze> LeggiScadenzeArticoli(int? idarticolo, bool swscadute, bool swchiuse, DateTime? datainizio, DateTime? datafine)
        {
            ObservableCollection<Articoliscadenze> ListaScadenze = new ObservableCollection<Articoliscadenze>();
            // Overdue is judged against today, or against datafine when it is given, so a past
            // period can be checked as it stood at its end.
            DateTime odierna = DateTime.Now.Date;
            if (datafine.HasValue)
                odierna = datafine.Value;

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                string query = string.Empty;
                query += "select articoliscadenze.Id, IdArticolo, DataScadenza,IdTipoIntervento, IdManutenzione, articoli.Codice, articoli.Descrizione, tabellaparametri.Descrizione as tipointervento ";
                query += "from articoliscadenze ";
                query += "inner join articoli on articoli.id = articoliscadenze.IdArticolo ";
                query += "inner join tabellaparametri on tabellaparametri.id = articoliscadenze.IdTipoIntervento ";
                // Each "@x is null or ..." clause turns bridator filter off when that parameter reaches
                // the database as null.
                query += "where (@idarticolo is null or articoliscadenze.IdArticolo = @idarticolo) ";
                // IdManutenzione null marks a deadline that is still open; @swchiuse set to S
                // disables this clause and lets closed deadlines through too.
                query += "      and (@swchiuse = 'S' or articoliscadenze.IdManutenzione is null) ";
                query += "      and (@swscadute = 'N' or (articoliscadenze.IdManutenzione is null and articoliscadenze.DataScadenza < @dataodierna)) ";
                query += "      and (@datainizio is null or (articoliscadenze.DataScadenza >= @datainizio)) ";
                query += "      and (@datafine is null or (articoliscadenze.DataScadenza <= @datafine)) ";

                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    // swchiuse true binds N, which keeps only open deadlines; false binds S, which
                    // returns open and closed ones.
                    if (swchiuse)
                        cmd.Parameters.Add(Varie.ImpostaParametro("@swchiuse", "N", DbType.String));
                    else
                        cmd.Parameters.Add(Varie.ImpostaParametro("@swchiuse", "S", DbType.String));
                    // swscadute true binds S and keeps only open deadlines dated strictly before
                    // the reference day; for a reference day of 15, a deadline on day 15 is not
                    // counted as overdue.
                    if (swscadute)
                        cmd.Parameters.Add(Varie.ImpostaParametro("@swscadute", "S", DbType.String));
                    else
                        cmd.Parameters.Add(Varie.ImpostaParametro("@swscadute", "N", DbType.String));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@dataodierna", odierna, DbType.DateTime));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@datainizio", datainizio, DbType.DateTime));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@datafine", datafine, DbType.DateTime));

                    DNROC.Database.OpenConnection();
                    cmd.CommandTimeout = 600;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            Articoliscadenze itemscad = new Articoliscadenze();
                            itemscad.Id = (int)dr["Id"];
                            itemscad.IdArticolo = (int)dr["IdArticolo"];
                            itemscad.DataScadenza = (DateTime)dr["DataScadenza"];
                            itemscad.IdTipoIntervento = (int)dr["IdTipoIntervento"];
                            if(!(dr["IdManutenzione"] == DBNull.Value))
                                itemscad.IdManutenzione = (int?)dr["IdManutenzione"];
                            itemscad.CodiceArticolo = (string)dr["Codice"];
                            itemscad.DescrizioneArticolo = (string)dr["Descrizione"];
                            itemscad.TipoIntervento = (string)dr["tipointervento"];
                            ListaScadenze.Add(itemscad);
                        }
                        dr.Close();
                    }
                }
            }
            // The sort runs in memory on the read rows and produces a new collection, so the SQL
            // needs no ORDER BY.
            return new ObservableCollection<Articoliscadenze>(ListaScadenze.OrderBy(c => c.CodiceArticolo).ThenBy(d => d.DataScadenza));

        }

        /// <summary>
        /// Inserts or updates one article deadline depending on its Id; the caller's object is not
        /// given the generated key.
        /// </summary>
        internal void AggiornaScadenzaArticolo(Articoliscadenze articoloscadenza)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.articoliscadenze itemarec = new Libreria.Model.articoliscadenze();
                if (articoloscadenza.Id == 0)
                    DNROC.Add(itemarec);
                else
                    itemarec = DNROC.articoliscadenze.First(x => x.Id == articoloscadenza.Id);
                GestioneDB.CopiaProprieta<Articoliscadenze, Libreria.Model.articoliscadenze>(articoloscadenza, itemarec);
                GestioneDB.Salvadati(DNROC);
            }

        }

        /// <summary>
        /// Deletes a deadline by Id; an unknown Id does nothing.
        /// </summary>
        internal void CancellaScadenzaArticolo(int id)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.articoliscadenze itemarec = DNROC.articoliscadenze.FirstOrDefault(x => x.Id == id);
                if (itemarec != null)
                {
                    DNROC.articoliscadenze.Remove(itemarec);
                    DNROC.SaveChanges();
                }
            }
        }

        #endregion

        #region Manutenzione

        /// <summary>
        /// Inserts or updates one maintenance record depending on its Id, then writes the stored
        /// key back into manutenzionearticolo.Id.
        /// </summary>
        internal void AggiornaManutenzione(Articolimanutenzioni manutenzionearticolo)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.articolimanutenzioni itemarec = new Libreria.Model.articolimanutenzioni();
                if (manutenzionearticolo.Id == 0)
                    DNROC.Add(itemarec);
                else
                    itemarec = DNROC.articolimanutenzioni.First(x => x.Id == manutenzionearticolo.Id);
                GestioneDB.CopiaProprieta<Articolimanutenzioni, Libreria.Model.articolimanutenzioni>(manutenzionearticolo, itemarec);
                GestioneDB.Salvadati(DNROC);
                manutenzionearticolo.Id = itemarec.Id;
            }
        }

        /// <summary>
        /// Loads one maintenance record with article, intervention type, supplier and technician
        /// names, or null when no row matches.
        /// </summary>
        internal Articolimanutenzioni LeggiManutenzioniArticolo(int? idmanutenzione)
        {
            Articolimanutenzioni itemmanut = null;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                string query = string.Empty;

                query += "select articolimanutenzioni.Id, IdArticolo, DataManutenzione, IdTipoIntervento, IdClifor, IdTecnicoFirma, ";
                query += "       articoli.Codice as codicearticolo, articoli.Descrizione as descrizionearticolo, tabellaparametri.Descrizione as tipointervento, ";
                query += "       anagrafica.RagionprineVane as ragionprinevanefornitore, anatecnici.RagionprineVane as ragionprinevanetecnico ";
                query += "from articolimanutenzioni ";
                query += "inner join articoli on articoli.Id = articolimanutenzioni.IdArticolo ";
                query += "inner join tabellaparametri on tabellaparametri.id = articolimanutenzioni.IdTipoIntervento ";
                query += "left outer join clifor on clifor.id = articolimanutenzioni.IdClifor ";
                query += "left outer join anagrafica on anagrafica.id = clifor.IdAnagrafica ";
                // The technician join is an inner join, so a record whose technician or technician
                // anagrafica is missing is not returned and the method gives null.
                query += "inner join tecnici on tecnici.id = articolimanutenzioni.IdTecnicoFirma ";
                query += "inner join anagrafica as anatecnici on anatecnici.id = tecnici.IdAnagrafica ";
                query += "where articolimanutenzioni.id = @idmanutenzione ";

                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idmanutenzione", idmanutenzione, DbType.Int32));

                    DNROC.Database.OpenConnection();
                    cmd.CommandTimeout = 600;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            itemmanut = new Articolimanutenzioni();
                            itemmanut.Id = (int)dr["Id"];
                            itemmanut.IdArticolo = (int)dr["IdArticolo"];
                            itemmanut.DataManutenzione = (DateTime)dr["DataManutenzione"];
                            itemmanut.IdTipoIntervento = (int)dr["IdTipoIntervento"];
                            if (!(dr["IdClifor"] == DBNull.Value))
                                itemmanut.IdClifor = (int?)dr["IdClifor"];
                            itemmanut.IdTecnicoFirma = (int)dr["IdTecnicoFirma"];
                            itemmanut.CodiceArticolo = (string)dr["codicearticolo"];
                            itemmanut.DescrizioneArticolo = (string)dr["descrizionearticolo"];
                            itemmanut.TipoIntervento = (string)dr["tipointervento"];
                            if (!(dr["ragionprinevanefornitore"] == DBNull.Value))
                                itemmanut.Fornitore = (string)dr["ragionprinevanefornitore"];
                            itemmanut.Tecnico = (string)dr["ragionprinevanetecnico"];
                            break;
                        }
                        dr.Close();
                    }
                }
            }
            // A null idmanutenzione compares as NULL in SQL and matches nothing, so the result is
            // null as well.
            return itemmanut;
        }

        /// <summary>
        /// Deletes a maintenance record together with its attachments; an unknown Id does nothing.
        /// </summary>
        internal void CancellaManutenzione(int id)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.articolimanutenzioni itemarec = DNROC.articolimanutenzioni.FirstOrDefault(x => x.Id == id);
                if (itemarec != null)
                {
                    // Attachments are tied to a record by Provenienza MANUTEN and IdProvenienza,
                    // with no foreign key, so they are removed explicitly here.
                    var qry = DNROC.documentiallegati.Where(x => x.Provenienza == "MANUTEN" && x.IdProvenienza == id);
                    foreach (var item in qry)
                    {
                        DNROC.documentiallegati.Remove(item);
                    }
                    DNROC.articolimanutenzioni.Remove(itemarec);
                    // Attachments and record are removed in one SaveChanges; deadlines whose
                    // IdManutenzione points to the record are not changed here.
                    DNROC.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Loads the attachments of one maintenance record, matched on Provenienza MANUTEN and
        /// IdProvenienza.
        /// </summary>
        internal ObservableCollection<Documentiallegati> LeggiAllegti(int id)
        {
            ObservableCollection<Documentiallegati> ListaAllegati = new ObservableCollection<Documentiallegati>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var qry = from Tallegati in DNROC.documentiallegati
                          where Tallegati.Provenienza == "MANUTEN" && Tallegati.IdProvenienza == id
                          select new { Tallegati };

                var Lista = qry.ToList();
                foreach (var item in Lista)
                {
                    var itemdep = new Documentiallegati();
                    GestioneDB.CopiaProprieta<Libreria.Model.documentiallegati, Documentiallegati>(item.Tallegati, itemdep);
                    ListaAllegati.Add(itemdep);
                }
            }
            return ListaAllegati;
        }

        /// <summary>
        /// Inserts or updates an attachment depending on its Id and writes the stored key back;
        /// Provenienza and IdProvenienza come from itemdarec through the copy.
        /// </summary>
        internal void AggiornaAllegato(Documentiallegati itemdarec)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.documentiallegati itemarec = new Libreria.Model.documentiallegati();
                if (itemdarec.Id != 0)
                    itemarec = DNROC.documentiallegati.First(x => x.Id == itemdarec.Id);
                else
                    DNROC.documentiallegati.Add(itemarec);
                GestioneDB.CopiaProprieta<Documentiallegati, Libreria.Model.documentiallegati>(itemdarec, itemarec);
                bool aggdbok = GestioneDB.Salvadati(DNROC);
                itemdarec.Id = itemarec.Id;
            }
        }

        /// <summary>
        /// Deletes one attachment by Id; an unknown Id does nothing.
        /// </summary>
        internal void CancellaAllegato(int iddoc)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.documentiallegati itemarec = DNROC.documentiallegati.FirstOrDefault(x => x.Id == iddoc);
                if (itemarec != null)
                {
                    DNROC.documentiallegati.Remove(itemarec);
                    DNROC.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Lists maintenance records filtered by article and date range, each with its names and
        /// the Id of a deadline it closed.
        /// </summary>
        internal ObservableCollection<Articolimanutenzioni> LeggiManutenzioni(int? idarticolo, DateTime? datainizio, DateTime? datafine)
        {
            ObservableCollection<Articolimanutenzioni> ListaManutenzioni = new ObservableCollection<Articolimanutenzioni>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                string query = string.Empty;

                query += "select articolimanutenzioni.Id, IdArticolo, DataManutenzione, IdTipoIntervento, IdClifor, IdTecnicoFirma, ";
                query += "       articoli.Codice as codicearticolo, articoli.Descrizione as descrizionearticolo, tabellaparametri.Descrizione as tipointervento, ";
                query += "       anagrafica.RagionprineVane as ragionprinevanefornitore, anatecnici.RagionprineVane as ragionprinevanetecnico, ";
                // The subquery picks one deadline linked to the record; with no ORDER BY, which
                // one TOP 1 returns when several exist is up to the database, and none gives NULL.
                query += "       (select top 1 Id from articoliscadenze where articoliscadenze.IdManutenzione = articolimanutenzioni.Id) as idscadenza ";
                query += "from articolimanutenzioni ";
                query += "inner join articoli on articoli.Id = articolimanutenzioni.IdArticolo ";
                query += "inner join tabellaparametri on tabellaparametri.id = articolimanutenzioni.IdTipoIntervento ";
                query += "left outer join clifor on clifor.id = articolimanutenzioni.IdClifor ";
                query += "left outer join anagrafica on anagrafica.id = clifor.IdAnagrafica ";
                query += "inner join tecnici on tecnici.id = articolimanutenzioni.IdTecnicoFirma ";
                query += "inner join anagrafica as anatecnici on anatecnici.id = tecnici.IdAnagrafica ";
                // Each bound is inclusive and switched off when its parameter is null, so only
                // datainizio gives every record from that day on.
                query += "where (@datainizio is null or DataManutenzione >= @datainizio) ";
                query += "      and (@datafine is null or DataManutenzione <= @datafine) ";
                query += "      and (@idarticolo is null or IdArticolo = @idarticolo) ";

                using (System.Data.Common.DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@datainizio", datainizio, DbType.DateTime));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@datafine", datafine, DbType.DateTime));

                    DNROC.Database.OpenConnection();
                    cmd.CommandTimeout = 600;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            Articolimanutenzioni itemmanut = new Articolimanutenzioni();
                            itemmanut.Id = (int)dr["Id"];
                            itemmanut.IdArticolo = (int)dr["IdArticolo"];
                            itemmanut.DataManutenzione = (DateTime)dr["DataManutenzione"];
                            itemmanut.IdTipoIntervento = (int)dr["IdTipoIntervento"];
                            if (!(dr["IdClifor"] == DBNull.Value))
                                itemmanut.IdClifor = (int?)dr["IdClifor"];
                            itemmanut.IdTecnicoFirma = (int)dr["IdTecnicoFirma"];
                            itemmanut.CodiceArticolo = (string)dr["codicearticolo"];
                            itemmanut.DescrizioneArticolo = (string)dr["descrizionearticolo"];
                            itemmanut.TipoIntervento = (string)dr["tipointervento"];
                            if (!(dr["ragionprinevanefornitore"] == DBNull.Value))
                                itemmanut.Fornitore = (string)dr["ragionprinevanefornitore"];
                            itemmanut.Tecnico = (string)dr["ragionprinevanetecnico"];
                            if (!(dr["idscadenza"] == DBNull.Value))
                                itemmanut.IdScadenza = (int?)dr["idscadenza"];
                            ListaManutenzioni.Add(itemmanut);
                        }
                        dr.Close();
                    }
                }
            }
            return ListaManutenzioni;
        }

        /// <summary>
        /// Detaches a deadline from bridator maintenance record by clearing IdManutenzione, which makes
        /// the deadline count as open again in LeggiScadenzeArticoli. The deadline row itself is
        /// kept. A null or unknown idScadenza makes First throw.
        /// </summary>
        internal void CancellaScadenzaManutenzione(int? idScadenza)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.articoliscadenze articoliscadenze = DNROC.articoliscadenze.First(x => x.Id == idScadenza);
                articoliscadenze.IdManutenzione = null;
                GestioneDB.Salvadati(DNROC);
            }
        }
        #endregion
    }
}
