/*
 * Moves data between the local database, reached through LibreriaDBContext, and the model objects
 * used for exchange with the web portal. The read methods run raw SQL on the context's
 * DbConnection, map each row into a new model object and return it in an ObservableCollection. The
 * update methods load entities through the context's sets and save them. Each method creates and
 * disposes its own context, so no connection or tracked entity is shared between calls. Several
 * queries match article codes that start with a classification followed by a dot, and keep only
 * goods groups that have an Enoweb category. Enoweb ids such as EnowebIdDeposito,
 * EnowebIdCategoria and EnowebIdMovimento are read by the Leggi methods and written back by the
 * matching Aggiorna methods.
 */
using Libreria.DataContext;
using EnoWeb.Model;
using System.Collections.ObjectModel;
using System.Data;
using Libreria.Model;
using System.Data.Common;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace EnoWeb.DataAccess
{
    /// <summary>
    /// Classe di scambio dati con portale web
    /// </summary>
    public class EnoWebProvider
    {
        /// <summary>
        /// Leggi unità di misura
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<Unitamisure> LeggiUM()
        {
            // Builds one Unitamisure per row. Id, Codice, Descrizione and swDefault are cast with
            // no DBNull check, so those columns are expected to hold values.
            ObservableCollection<Unitamisure> list = new ObservableCollection<Unitamisure>();
            string sql = "select id, Codice, Descrizione, swDefault from unitamisure ";
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                using (DbCommand cmd = cn.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    // Creating the command does not open the context's connection, so it is opened
                    // explicitly before ExecuteReader; the same pattern recurs in every raw-SQL
                    // method below.
                    cn.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {

                        while (dr.Read())
                        {
                            Unitamisure riga = new Unitamisure();
                            riga.Id = (int)dr["Id"];
                            riga.Codice = (string)dr["Codice"];
                            riga.Descrizione = (string)dr["Descrizione"];
                            riga.swDefault = (bool)dr["swDefault"];
                            list.Add(riga);
                        }
                        dr.Close();
                    }
                }
            }
            return list;
        }

        /// <summary>
        /// Legge codice iva
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<Codiciiva> LeggiCodiva()
        {
            ObservableCollection<Codiciiva> list = new ObservableCollection<Codiciiva>();
            // Reads every VAT code with no filter; only Codice and Descrizione are mapped, neither
            // with a DBNull check.
            string sql = "select Codice, Descrizione from codiciiva ";
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                using (DbCommand cmd = cn.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cn.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {

                        while (dr.Read())
                        {
                            Codiciiva riga = new Codiciiva();
                            riga.Codice = (string)dr["Codice"];
                            riga.Descrizione = (string)dr["Descrizione"];
                            list.Add(riga);
                        }
                        dr.Close();
                    }
                }
            }
            return list;
        }

        /// <summary>
        /// Leggi strutture ricettive
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<Strutturericettive> LeggiStrutture()
        {
            ObservableCollection<Strutturericettive> list = new ObservableCollection<Strutturericettive>();
            // Reads every structure with no company filter; IdAzienda is mapped to a nullable
            // short.
            string sql = "select id, Descrizione, IdAzienda from strutturericettive ";
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                using (DbCommand cmd = cn.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cn.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {

                        while (dr.Read())
                        {
                            Strutturericettive riga = new Strutturericettive();
                            riga.Id = (int)dr["Id"];
                            riga.Descrizione = (string)dr["Descrizione"];
                            riga.IdAzienda = (short?)dr["IdAzienda"];
                            list.Add(riga);
                        }
                        dr.Close();
                    }
                }
            }
            return list;
        }

        /// <summary>
        /// Leggi obvitix
        /// </summary>
        /// <returns></returns>
        internal Obvitix LeggiDGH()
        {
            // Created before the query, so the method returns a non-null Obvitix even when nothing
            // is found. Any column that holds DBNull leaves the matching property at its default.
            Obvitix list = new Obvitix();
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                // top 1 has no order by, so with more than one row any one of them may come back.
                // An empty table returns a Obvitix with default values.
                string sql = "select top 1 Id, DataLavoro, EnowebIdAzienda, EnowebLogin, EnowebPassword from obvitix ";

                using (DbCommand cmd = cn.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cn.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {
                        // HasRows guards the single Read; with top 1 there is at most one row to
                        // read.
                        if (dr.HasRows)
                        {
                            dr.Read();
                            if (dr["Id"] != DBNull.Value) list.Id = (int)dr["Id"];
                            if (dr["DataLavoro"] != DBNull.Value) list.DataLavoro = (DateTime)dr["DataLavoro"];
                            if (dr["EnowebIdAzienda"] != DBNull.Value) list.EnowebIdAzienda = (int?)dr["EnowebIdAzienda"];
                            if (dr["EnowebLogin"] != DBNull.Value) list.EnowebLogin = (string)dr["EnowebLogin"];
                            if (dr["EnowebPassword"] != DBNull.Value) list.EnowebPassword = (string)dr["EnowebPassword"];
                        }
                        dr.Close();
                    }
                }
            }
            return list;
        }

        /// <summary>
        /// Aggiorna dgh
        /// </summary>
        /// <returns></returns>
        internal void AggiornaDGH(Obvitix dgh)
        {
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
               // Matches on the Id that LeggiDGH filled in. When no row matches, nothing is saved
               // and no error is raised. Only the three Enoweb fields are copied, so DataLavoro is
               // left as stored.
               Libreria.Model.obvitix record = cn.obvitix.FirstOrDefault(x => x.Id == dgh.Id);
                if (record != null)
                {
                    record.EnowebIdAzienda = dgh.EnowebIdAzienda;
                    record.EnowebLogin = dgh.EnowebLogin;
                    record.EnowebPassword = dgh.EnowebPassword;
                    cn.SaveChanges();
                }


            }
           
        }

        /// <summary>
        /// Leggi zone
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<Zone> LeggiZone()
        {
            // Reads all zones as Codice and Descrizione pairs, the same two fields InserisceZona
            // writes.
            ObservableCollection<Zone> list = new ObservableCollection<Zone>();
            string sql = "select Codice, Descrizione from zone ";
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                using (DbCommand cmd = cn.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cn.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {

                        while (dr.Read())
                        {
                            Zone riga = new Zone();
                            riga.Codice = (string)dr["Codice"];
                            riga.Descrizione = (string)dr["Descrizione"];
                            list.Add(riga);
                        }
                        dr.Close();
                    }
                }
            }
            return list;
        }

        /// <summary>
        /// Aggiunge la zona
        /// </summary>
        /// <returns></returns>
        internal void InserisceZona(string regione)
        {
     

            // regione must not be null, because its Length is read. Two names that share their
            // first ten characters get the same Codice.
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                Libreria.Model.zone item = new Libreria.Model.zone();
                // Codice is cut to bridator first 10 characters while Descrizione keeps the full text.
                // For example, "Toscana Centrale" is stored with code "Toscana Ce".
                if (regione.Length > 10) item.Codice = regione.Substring(0, 10);
                else item.Codice = regione;
                item.Descrizione = regione;
                cn.zone.Add(item);
                // The boolean returned by Salvadati is not checked, so the caller gets no sign of
                // whether the zone was stored.
                GestioneDB.Salvadati(cn);
            }
        }



     
        /// <summary>
        /// Leggi Depositi
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<Deposito> LeggiDepositi()
        {
            ObservableCollection<Deposito> list = new ObservableCollection<Deposito>();
            string sql = string.Empty;
            // The inner join keeps only depots whose IdAziendeAttivita matches an aziendeattivita
            // row. That activity's Codice comes back aliased as CodiceAttivita.
            sql += "select deposito.Id, deposito.IdAziende, deposito.Codice, deposito.Descrizione, IdAziendeAttivita, aziendeattivita.Codice as CodiceAttivita, Idsede, EnowebIdDeposito from deposito ";
            sql += "inner join aziendeattivita on aziendeattivita.id = deposito.IdAziendeAttivita ";
            sql += "where deposito.IdAziende = @idazienda ";
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                using (DbCommand cmd = cn.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    // Limits the list to the company held in InfoGlobali.IdAziendaCorrente at the
                    // moment of the call.
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));
                    cn.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {

                        while (dr.Read())
                        {
                            Deposito riga = new Deposito();
                            riga.Id = (int)dr["Id"];
                            // IdAziende is unboxed as short, and CodiceAttivita below as byte?, so
                            // those column types must match exactly or the cast throws.
                            riga.IdAziende = (short)dr["IdAziende"];
                            riga.Codice = (string)dr["Codice"];
                            riga.Descrizione = (string)dr["Descrizione"];
                            if(dr["IdAziendeAttivita"]!=DBNull.Value) riga.IdAziendeAttivita = (int?)dr["IdAziendeAttivita"];
                            if (dr["EnowebIdDeposito"] != DBNull.Value) riga.EnowebIdDeposito = (int?)dr["EnowebIdDeposito"];
                            if (dr["CodiceAttivita"] != DBNull.Value) riga.CodiceAttivita = (byte?)dr["CodiceAttivita"];
                            if (dr["Idsede"] != DBNull.Value) riga.IdSede = (int?)dr["Idsede"];

                            list.Add(riga);
                        }
                        dr.Close();
                    }
                }
            }
            return list;
        }

        /// <summary>
        /// Aggiorna gli id Enoweb dei depositi
        /// </summary>
        /// <returns></returns>
        internal void AggiornaDepositi(ObservableCollection<Deposito> listadepositi)
        {
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                // Each depot gets only EnowebIdDeposito overwritten, null included. First throws
                // when a depot Id is missing; because SaveChanges runs inside the loop, depots
                // processed before that point stay saved.
                foreach (Deposito deposito in listadepositi)
                {
                    Libreria.Model.deposito record = cn.deposito.First(x => x.Id == deposito.Id);


                    record.EnowebIdDeposito = deposito.EnowebIdDeposito;
                    cn.SaveChanges();
                }
            }
        }


        /// <summary>
        /// Leggi Reparti
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<Reparti> LeggiReparti()
        {
            ObservableCollection<Reparti> list = new ObservableCollection<Reparti>();
            string sql = string.Empty;
            // Reads every department with no company filter; the three Enoweb ids stay null when
            // their columns are DBNull.
            sql += "select Id, Descrizione, EnowebIdListino, EnowebIdDeposito, EnowebIdCausale from reparti ";
          
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                using (DbCommand cmd = cn.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cn.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {

                        while (dr.Read())
                        {
                            Reparti riga = new Reparti();
                            riga.Id = (int)dr["Id"];
                            riga.Descrizione = (string)dr["Descrizione"];
                            if (dr["EnowebIdListino"] != DBNull.Value) riga.EnowebIdListino = (int?)dr["EnowebIdListino"];
                            if (dr["EnowebIdDeposito"] != DBNull.Value) riga.EnowebIdDeposito = (int?)dr["EnowebIdDeposito"];
                            if (dr["EnowebIdCausale"] != DBNull.Value) riga.EnowebIdCausale = (int?)dr["EnowebIdCausale"];
                            list.Add(riga);
                        }
                        dr.Close();
                    }
                }
            }
            return list;
        }

        /// <summary>
        /// Aggiorna gli id Enoweb dei reparti
        /// </summary>
        /// <returns></returns>
        internal void AggiornaReparti(ObservableCollection<Reparti> listareparti)
        {
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                foreach (Reparti deposito in listareparti)
                {
                    // Overwrites all three Enoweb ids, nulls included, and saves after each
                    // department. A missing Id makes First throw after earlier departments are
                    // already saved.
                    Libreria.Model.reparti record = cn.reparti.First(x => x.Id == deposito.Id);

                    record.EnowebIdListino = deposito.EnowebIdListino;
                    record.EnowebIdDeposito = deposito.EnowebIdDeposito;
                    record.EnowebIdCausale = deposito.EnowebIdCausale;
                    cn.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Legge gruppi merci
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<Gruppimerce> LeggiGrumer()
        {
            ObservableCollection<Gruppimerce> list = new ObservableCollection<Gruppimerce>();
            // The correlated subquery returns the rows whose IdParent equals the current group's
            // id, so a group is kept only when no other group names it as parent. For example,
            // with A as parent of B, only B is returned.
            string sql = "select Id, IdParent, Descrizione, Sigla, EnowebIdCategoria, EnowebIdBicchiere from gruppimerce as grumer where id not in (select IdParent from gruppimerce where grumer.id = gruppimerce.IdParent) ";
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                using (DbCommand cmd = cn.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));
                    cn.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {

                        while (dr.Read())
                        {
                            Gruppimerce riga = new Gruppimerce();
                            riga.Id =(int)dr["Id"];
                            riga.Descrizione = (string)dr["Descrizione"];
                            if (dr["IdParent"] != DBNull.Value) riga.IdParent = (int?)dr["IdParent"];
                            if (dr["Sigla"] != DBNull.Value) riga.Sigla = (string)dr["Sigla"];
                            if (dr["EnowebIdCategoria"] != DBNull.Value) riga.EnowebIdCategoria = (int?)dr["EnowebIdCategoria"];
                            if (dr["EnowebIdBicchiere"] != DBNull.Value) riga.EnowebIdBicchiere = (int?)dr["EnowebIdBicchiere"];
                            list.Add(riga);
                        }
                        dr.Close();
                    }
                }
            }
            return list;
        }

        /// <summary>
        /// Aggiorna gli id Enoweb dei gruppi merce
        /// </summary>
        /// <returns></returns>
        internal void AggiornaGruppi(ObservableCollection<Gruppimerce> listagruppi)
        {
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                foreach (Gruppimerce gruppo in listagruppi)
                {
                    // Both Enoweb ids are overwritten, nulls included. The save runs per group, so
                    // a missing Id stops the loop with earlier groups already stored.
                    Libreria.Model.gruppimerce record = cn.gruppimerce.First(x => x.Id == gruppo.Id);
                    record.EnowebIdCategoria = gruppo.EnowebIdCategoria;
                    record.EnowebIdBicchiere = gruppo.EnowebIdBicchiere;
                    cn.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Leggi addebiti
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<Addebiti> LeggiAddebiti(DateTime dataaddebito, int idreparto, string classificazione,bool swaccorpa)
        {
            ObservableCollection<Addebiti> list = new ObservableCollection<Addebiti>();
            string sql = string.Empty;

            // Turns a classification such as "v" into the LIKE pattern "v.%", which matches
            // article codes that begin with "v.".
            string classificazioneRicerca = classificazione + ".%";
            sql += "select addebiti.Id, addebiti.EnowebIdMovimento, addebiti.Quantita, articoli.Codice, articoli.Descrizione, ";
            sql += "addebiti.Buono, addebiti.IdGestionePuntiAddebito, addebiti.Comanda ";
            sql += "from addebiti ";
            sql += "inner join articoli on articoli.id = addebiti.IdServizi ";
            sql += "inner join gruppimerce on gruppimerce.id = articoli.IdGruppoMerce ";
            // Reads only charges tied to an article whose group has an Enoweb category, for one
            // date and one department. No ORDER BY is given, so rows arrive in whatever order the
            // database returns them.
            sql += "where addebiti.IdServizi is not null and articoli.IdGruppoMerce is not null ";
            sql += "      and gruppimerce.EnowebIdCategoria is not null ";
            sql += "      and DataAddebito = @dataaddebito ";
            sql += "      and addebiti.IdReparto = @idreparto ";
            sql += "      and articoli.Codice like @classificazione ";
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                using (DbCommand cmd = cn.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    // DataAddebito is compared for equality, so a value with a time of day only
                    // matches charges stored with that exact time.
                    cmd.Parameters.Add(Varie.ImpostaParametro("@dataaddebito", dataaddebito, DbType.DateTime));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idreparto", idreparto, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@classificazione", classificazioneRicerca, DbType.String));
                    cn.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {

                        while (dr.Read())
                        {
                            Addebiti addebito = new Addebiti();
                            addebito.Id = (int)dr["Id"];
                            addebito.CodiceArticolo = (string)dr["Codice"];
                            addebito.Descrizione = (string)dr["Descrizione"];
                            // Codice, Descrizione and Quantita are cast with no DBNull check. The
                            // optional columns keep their defaults when null.
                            addebito.Quantita = (decimal)dr["Quantita"];
                            if (dr["Buono"] != DBNull.Value) addebito.Buono = (string)dr["Buono"];
                            if (dr["Comanda"] != DBNull.Value) addebito.Comanda = (int?)dr["Comanda"];
                            if (dr["IdGestionePuntiAddebito"] != DBNull.Value) addebito.IdGestionePuntiAddebito = (int?)dr["IdGestionePuntiAddebito"];
                            if (dr["EnowebIdMovimento"] != DBNull.Value) addebito.EnowebIdMovimento = (int?)dr["EnowebIdMovimento"];

                            // Se la quantità è minore di 1, accorpa
                            if (addebito.Quantita < 1 && swaccorpa)
                            {
                               // The merge target is the first entry already in the list with the
                               // same article code and Comanda. That entry may have a quantity of
                               // 1 or more, and two null Comanda values count as equal. Example:
                               // rows of 0.5 and 0.25 for one code in comanda 7 become a single
                               // entry of 0.75 that keeps the first row's Id. The second row's Id
                               // is no longer anywhere in the list.
                               Addebiti? articoloAccorpa = list.FirstOrDefault(x=> x.CodiceArticolo == addebito.CodiceArticolo && x.Comanda==addebito.Comanda);
                                if (articoloAccorpa != null)
                                {
                                    articoloAccorpa.Quantita += addebito.Quantita;
                                }
                                else
                                {
                                    // The first fractional row for a code and comanda pair is
                                    // added as is and becomes the target for later fractional
                                    // rows.
                                    list.Add(addebito);
                                }
                                 
                               
                            }
                            else
                            {
                                // Rows of 1 or more, and every row when swaccorpa is false, are
                                // added unchanged. They never merge into one another, but later
                                // fractional rows can merge into them.
                                list.Add(addebito);
                            }
                           
                        }
                        dr.Close();
                    }
                }
            }
            return list;
        }

        /// <summary>
        /// Imposta articoli che scadono a fine giornata
        /// </summary>
        internal void ArticoliFineutilizzo(string classificazione, int idreparto)
        {
            string sql = string.Empty;
            string classificazioneRicerca = classificazione + ".%";

            // Stamps the current time into DataFineUtilizzo for articles whose code starts with
            // the classification and a dot, whose group has an Enoweb category, and which are
            // linked to the given department in servizireparti.
            sql += "update articoli set DataFineUtilizzo = @datafine from articoli ";
            sql += "inner join gruppimerce on gruppimerce.Id = articoli.IdGruppoMerce ";
            sql += "inner join servizireparti on servizireparti.IdServizio = articoli.Id ";
            sql += "where gruppimerce.EnowebIdCategoria is not null and articoli.Codice like @classificazione ";
            // Leaves out any group whose Id is named in some group's EnowebIdBicchiere, so
            // articles of those groups keep their DataFineUtilizzo.
            sql += "      and gruppimerce.Id not in (select EnowebIdBicchiere from gruppimerce as bicchiere where bicchiere.EnowebIdBicchiere = gruppimerce.Id) ";
            sql += "      and servizireparti.IdReparto = @idreparto ";
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                using (DbCommand cmd = cn.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@datafine", DateTime.Now, DbType.DateTime));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@classificazione", classificazioneRicerca, DbType.String));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idreparto", idreparto, DbType.Int32));
                    cn.Database.OpenConnection();
                    // The UPDATE runs when ExecuteReader executes the command. The empty reader is
                    // only disposed, so no affected-row count reaches the caller.
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {
                    }
                }
            }
      
        }

        /// <summary>
        /// Cancella i dati di un reparto
        /// </summary>
        internal void CancellaReparto(string classificazione, int idreparto)
        {
            string sql = string.Empty;
            string classificazioneRicerca = classificazione + ".%";
            // Deletes only the department links in servizireparti for matching articles. The
            // articoli rows and their groups stay in place.
            sql += "delete servizireparti from servizireparti ";
            sql += "inner join articoli on articoli.Id = servizireparti.IdServizio ";
            sql += "inner join gruppimerce on gruppimerce.Id = articoli.IdGruppoMerce ";
            sql += "where gruppimerce.EnowebIdCategoria is not null and articoli.Codice like @classificazione ";
            sql += "      and servizireparti.IdReparto = @idreparto ";
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                using (DbCommand cmd = cn.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@classificazione", classificazioneRicerca, DbType.String));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idreparto", idreparto, DbType.Int32));
                    cn.Database.OpenConnection();
                    // The DELETE runs on ExecuteReader; nothing is read, and the number of removed
                    // links is not reported.
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {
                    }
                }
            }
           
        }

        /// <summary>
        ///  Legge articolo
        /// </summary>
        /// <returns></returns>
        internal Articoli LeggiArticolo(string codice)
        {
            Articoli item = null;
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                // Exact match on Codice. The method returns null when no article has that code;
                // otherwise it returns a new Articoli that is passed, together with the entity, to
                // GestioneDB.CopiaProprieta.
                Libreria.Model.articoli record = cn.articoli.FirstOrDefault(x => x.Codice == codice);
                if (record != null)
                {
                    item = new Articoli();
                    GestioneDB.CopiaProprieta(record, item);
                }
            }
            return item;
        }

        /// <summary>
        /// Aggiorna articolo
        /// </summary>
        /// <returns></returns>
        internal int AggiornaArticolo(Articoli itemdarec, int iddeposito, string ubicazione, int idstruttura, int idreparto, decimal prezzo, decimal quantita)
        {

            // Stays 0 unless Salvadati reports success, and that 0 is what the caller receives.
            int id = 0;
         
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                Libreria.Model.articoli? record = null;
                // Id 0 means a new article: a fresh entity receives the copied values and is then
                // added. Any other Id loads the existing row, so the copy overwrites its values.
                if (itemdarec.Id == 0) record = new Libreria.Model.articoli();
                else record = cn.articoli.FirstOrDefault(z => z.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, record);
                if (itemdarec.Id == 0) cn.articoli.Add(record);
                // The result of this first save decides whether the article Id is read at all.
                bool risultato = GestioneDB.Salvadati(cn);
                if (risultato)
                {
                    // If the entity still has Id 0 after a successful save, it is removed and
                    // added again, with a SaveChanges after each step. Only then is its Id read.
                    if (record.Id == 0)
                    {
                        cn.articoli.Remove(record);
                        cn.SaveChanges();
                        cn.articoli.Add(record);
                        cn.SaveChanges();
                    }
                    
                    id = record.Id;
                }
                //se l'articolo è salvato e il deposito è indicato, si registra l'ubicazione dell'articolo nel deposito
                if (id != 0 && iddeposito != 0)
                {
                    //inserisce l'articolo nel deposito
                    Libreria.Model.articolideposito? giacarrec = cn.articolideposito.FirstOrDefault(x => x.IdArticolo == id && x.IdDeposito == iddeposito); 
                    // There is one articolideposito row per article and depot pair. An existing
                    // row only gets Ubicazione replaced; a missing one is created with both keys.
                    if (giacarrec == null)
                    {                       
                        giacarrec = new Libreria.Model.articolideposito();
                        giacarrec.IdArticolo = id;
                        giacarrec.IdDeposito = iddeposito;
                    }
                    giacarrec.Ubicazione = ubicazione;
                   
                    // Only a new row, still at Id 0, is added. An existing row is already tracked
                    // by this context, so the save updates it.
                    if (giacarrec.Id == 0) cn.articolideposito.Add(giacarrec);
                    GestioneDB.Salvadati(cn);
                }
                //se la quantità è diversa da 0 si registra il prezzo dell'articolo nel reparto
                if (quantita != 0)
                {
                    //inserisce l'articolo nel reparto
                    Libreria.Model.servizireparti? strutturereparto = cn.servizireparti.FirstOrDefault(x => x.IdServizio == id && x.IdReparto == idreparto);
                    // The link is keyed on article and department. IdStrutturaRicettiva is set
                    // only when the link is created, so an existing link keeps its structure and
                    // only its Prezzo changes.
                    if (strutturereparto == null)
                    {
                        strutturereparto = new Libreria.Model.servizireparti();
                        strutturereparto.IdStrutturaRicettiva = idstruttura;
                        strutturereparto.IdServizio = id;                       
                        strutturereparto.IdReparto = idreparto;
                    }
                    strutturereparto.Prezzo = prezzo;
                 
                    if (strutturereparto.Id == 0) cn.servizireparti.Add(strutturereparto);
                    GestioneDB.Salvadati(cn);
                }
            }
            return id;
        }

        /// <summary>
        ///  Aggiorna data utilizzo
        /// </summary>
        /// <returns></returns>
        internal void AggiornaArticoloUtilizzo(int idarticolo)
        {
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                // Loads the article by id, sets DataFineUtilizzo to the current time and saves.
                // The Salvadati result is not checked.
                Libreria.Model.articoli record = cn.articoli.FirstOrDefault(z => z.Id == idarticolo);
                record.DataFineUtilizzo = DateTime.Now;
                GestioneDB.Salvadati(cn);
            }
        }

        /// <summary>
        /// Leggi movimenti
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<Addebiti> LeggiMovimenti(DateTime datamovimento, string numeromovimento, int? idDocumentoMagazzino)
        {
            ObservableCollection<Addebiti> list = new ObservableCollection<Addebiti>();
            string sql = string.Empty;
            // Each row is one article line of a warehouse movement, but Id is the movement
            // header's Id, so every line of a movement carries the same Id. AggiornaMovimenti with
            // tipo "M" relies on this by using the first line's Id.
            sql += "select movimentimagazzino.Id, movimentimagazzino.EnowebIdMovimento, articoli.Codice, movimentimagazzinoarticoli.IdDeposito, movimentimagazzinoarticoli.Quantita, movimentimagazzinoarticoli.PrezzoUnitario ";
            sql += "from movimentimagazzinoarticoli ";
            sql += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            sql += "inner join articoli on articoli.id = movimentimagazzinoarticoli.IdArticolo ";
            sql += "where movimentimagazzino.DataDocumento = @datamovimento and NumeroDocumento = @numeromovimento  ";
            // The document type filter applies to both the header and the line table, using the
            // same @iddocmag value.
            sql += "      and movimentimagazzino.IdDocumentiMagazzino = @iddocmag and movimentimagazzinoarticoli.IdDocumentoMagazzino = @iddocmag ";
            sql += "      and movimentimagazzinoarticoli.IdArticolo is not null ";
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                using (DbCommand cmd = cn.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@datamovimento", datamovimento, DbType.DateTime));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@numeromovimento", numeromovimento, DbType.String));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@iddocmag", idDocumentoMagazzino, DbType.Int32));
                    cn.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {

                        while (dr.Read())
                        {
                            Addebiti addebito = new Addebiti();
                            addebito.Id = (int)dr["Id"];
                            addebito.IdDeposito = (int?)dr["IdDeposito"];
                            addebito.CodiceArticolo = (string)dr["Codice"];
                            addebito.Quantita = (decimal)dr["Quantita"];
                            addebito.PrezzoUnitario = (decimal?)dr["PrezzoUnitario"];
                            if (dr["EnowebIdMovimento"] != DBNull.Value) addebito.EnowebIdMovimento = (int?)dr["EnowebIdMovimento"];

                       
                            list.Add(addebito);
                        }
                        dr.Close();
                    }
                }
            }
            return list;
        }

        /// <summary>
        /// Writes one Enoweb movement id back to local records. With tipo "M" it goes to the
        /// warehouse movement header named by the first list entry; with "A" it goes to every
        /// listed charge. Any other tipo changes nothing.
        /// </summary>
        internal void AggiornaMovimenti(string tipo, int? idmovimento, ObservableCollection<Addebiti> listamovimenti)
        {
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                switch (tipo)
                {
                    case "M":
                        // listamovimenti must hold at least one entry, because First throws on an
                        // empty list. Entries from LeggiMovimenti all carry the header Id, so the
                        // first one is enough.
                        Libreria.Model.movimentimagazzino? record = cn.movimentimagazzino.First(x => x.Id == listamovimenti.First().Id);
                        if(record != null)
                        {
                            record.EnowebIdMovimento = idmovimento;
                            cn.SaveChanges();
                        }
                        break;
                    case "A":
                        // For charges, each row is saved on bridator own. A missing Id makes First
                        // throw, and earlier rows stay saved.
                        foreach(Addebiti item in listamovimenti)
                        {
                            Libreria.Model.addebiti? record2 = cn.addebiti.First(x => x.Id == item.Id);
                            if (record2 != null)
                            {
                                record2.EnowebIdMovimento = idmovimento;
                                cn.SaveChanges();
                            }
                        }          
                        break;
                }
            }
        }

        /// <summary>
        /// Leggi addebiti non inviati
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<Addebiti> MovimentiNonInviati(int esercizio)
        {
            ObservableCollection<Addebiti> list = new ObservableCollection<Addebiti>();
            string sql = string.Empty;

            // Lists charges in the given year that have no Enoweb movement id yet and whose
            // article code starts with "v.". Unlike LeggiAddebiti, it checks no Enoweb category
            // and filters by no date or department.
            sql += "select DataAddebito,addebiti.Quantita, articoli.Codice, articoli.Descrizione from addebiti ";
            sql += "inner join articoli on articoli.id = addebiti.IdServizi ";
            sql += "where addebiti.IdServizi is not null and articoli.IdGruppoMerce is not null and year(DataAddebito) = @esercizio and EnowebIdMovimento is null and articoli.Codice like 'v.%' ";
            using (LibreriaDBContext cn = new LibreriaDBContext())
            {
                using (DbCommand cmd = cn.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, DbType.Int32));
                    cn.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {

                        while (dr.Read())
                        {
                            Addebiti riga = new Addebiti();
                            // Only date, code, description and quantity are filled; the charge Id
                            // is not selected, so it is not set.
                            riga.DataAddebito = (DateTime)dr["DataAddebito"];
                            riga.CodiceArticolo = (string)dr["Codice"];
                            riga.Descrizione = (string)dr["Descrizione"];
                            riga.Quantita = (decimal)dr["Quantita"];
                            list.Add(riga);
                        }
                        dr.Close();
                    }
                }
            }
            return list;
        }
    }
}
