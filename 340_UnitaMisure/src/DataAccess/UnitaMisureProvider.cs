/*
 * Reads, saves, deletes and merges units of measure stored in the database. Each method opens its
 * own database context and disposes it before returning, so no state is shared between calls and
 * callers get plain objects rather than tracked entities. Reads copy database rows into the UI
 * model type, and saves copy the model back onto a database row before handing the context to
 * Libreria.GestioneDB.Salvadati. Merging repoints every listed table from one unit's id to
 * another's with direct SQL and then deletes the old unit.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Microsoft.EntityFrameworkCore;

namespace UnitaMisure.DataAccess
{
    public class UnitaMisureProvider
    {
        public UnitaMisureProvider()
        {
        }

        /// <summary>
        /// Builds a fresh observable collection on every call by copying each row's fields into a
        /// new model object, in the order the query returns them. An empty table yields an empty
        /// collection.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Model.UnitaMisure> GetUnitaMisure()
        {
            System.Collections.ObjectModel.ObservableCollection<Model.UnitaMisure> listatorestituire = new System.Collections.ObjectModel.ObservableCollection<Model.UnitaMisure>();
            listatorestituire.Clear();
            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {

                foreach (Libreria.Model.unitamisure itemoldgen in dc.unitamisure)
                {
                    Model.UnitaMisure itemrecuperatotipomagazzino = new Model.UnitaMisure();
                    itemrecuperatotipomagazzino.Id = itemoldgen.Id;
                    itemrecuperatotipomagazzino.Codice = itemoldgen.Codice;
                    itemrecuperatotipomagazzino.Descrizione = itemoldgen.Descrizione;
                    itemrecuperatotipomagazzino.TipoMisura = itemoldgen.TipoMisura;
                    itemrecuperatotipomagazzino.NumeroMisure = itemoldgen.NumeroMisure;

                    itemrecuperatotipomagazzino.DescrizioneMisura01 = itemoldgen.DescrizioneMisura01;
                    itemrecuperatotipomagazzino.DescrizioneMisura02 = itemoldgen.DescrizioneMisura02;
                    itemrecuperatotipomagazzino.DescrizioneMisura03 = itemoldgen.DescrizioneMisura03;

                    itemrecuperatotipomagazzino.swDefault = itemoldgen.swDefault;
                    itemrecuperatotipomagazzino.swRichiestaNumeroEtichette = itemoldgen.swRichiestaNumeroEtichette;
                    listatorestituire.Add(itemrecuperatotipomagazzino);

                }
            }
            return listatorestituire;
        }

        /// <summary>
        /// When nuovo is true a new row is created and added. Otherwise the row with itemdarec.Id
        /// is loaded, so that row must exist for the assignments below to work.
        /// </summary>
        public bool Aggiorna(Model.UnitaMisure itemdarec, bool nuovo)
        {
            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.unitamisure x = null;
                if (nuovo)
                    x = new Libreria.Model.unitamisure();
                else x = dc.unitamisure.FirstOrDefault(z => z.Id == itemdarec.Id);
                x.Codice = itemdarec.Codice;
                x.Descrizione = itemdarec.Descrizione;
                x.TipoMisura = itemdarec.TipoMisura;
                // The row stores NumeroMisure as a short, so the model value must lie between
                // -32768 and 32767.
                x.NumeroMisure = (short)itemdarec.NumeroMisure;
                x.DescrizioneMisura01 = itemdarec.DescrizioneMisura01;
                x.DescrizioneMisura02 = itemdarec.DescrizioneMisura02;
                x.DescrizioneMisura03 = itemdarec.DescrizioneMisura03;
                x.swDefault = itemdarec.swDefault;
                x.swRichiestaNumeroEtichette = itemdarec.swRichiestaNumeroEtichette;
                // Only new rows need Add, because a row loaded through this context is already
                // tracked and its changed fields are saved as they are.
                if (nuovo)
                    dc.unitamisure.Add(x);
                var rit = Libreria.GestioneDB.Salvadati(dc);
                return rit;
            }
        }

        /// <summary>
        /// If no row has the given Id, nothing is removed, but Salvadati is still called and its
        /// result is returned.
        /// </summary>
        public bool Cancella(Model.UnitaMisure itemdacanc)
        {
            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.unitamisure x = dc.unitamisure.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (x != null)
                    dc.unitamisure.Remove(x);
                return Libreria.GestioneDB.Salvadati(dc);
            }
        }

        /// <summary>
        /// Merges the unit idelementodaaccorpare into idelementonuovo. First throws before any
        /// update if the old unit does not exist.
        /// </summary>
        internal void Accorpa(int idelementodaaccorpare, int idelementonuovo)
        {
            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {

                var datiupdate = dc.unitamisure.First(x => x.Id == idelementodaaccorpare);
                using (var dbct = dc.Database.GetDbConnection())
                {
                    dbct.Open();
                    using (var commandt = dbct.CreateCommand())
                    {
                        string dett = String.Format(@"Update articoli set IdUnitaMisura=@idumnew WHERE IdUnitaMisura = @idumold");
                        commandt.CommandText = dett;

                        // Both parameters stay on the command and are reused by every statement
                        // below. Only CommandText changes between runs.
                        commandt.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idumnew", idelementonuovo));
                        commandt.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idumold", idelementodaaccorpare));
                        // The statements run one at a time without an explicit transaction, so an
                        // exception partway through leaves the earlier updates applied.
                        commandt.ExecuteNonQuery();

                        // This table names bridator column IdUnitaMisure, unlike the other tables.
                        dett = String.Format(@"Update articoliunitamisure set IdUnitaMisure=@idumnew WHERE IdUnitaMisure = @idumold");
                        commandt.CommandText = dett;

                        commandt.ExecuteNonQuery();

                        dett = String.Format(@"Update scontimagazzino set IdUnitaMisura=@idumnew WHERE IdUnitaMisura = @idumold");
                        commandt.CommandText = dett;

                        commandt.ExecuteNonQuery();

                        dett = String.Format(@"Update movimentimagazzinoarticoli set IdUnitaMisura=@idumnew WHERE IdUnitaMisura = @idumold");
                        commandt.CommandText = dett;

                        commandt.ExecuteNonQuery();

                        dett = String.Format(@"Update articolidistintabase set IdUnitaMisura=@idumnew WHERE IdUnitaMisura = @idumold");
                        commandt.CommandText = dett;

                        commandt.ExecuteNonQuery();
                    }
                    // The references are repointed before the old unit is removed, so by the time
                    // of deletion no listed table still points at it.
                    dc.SaveChanges();
                    dc.unitamisure.Remove(datiupdate);
                    dc.SaveChanges();
                }
            }
        }

    }
}
