/*
 * Reads accounting data for the VAT settlement: the current company's activities with their yearly
 * data, VAT sections, F24 tax codes, the documents behind a collection or a payment, and a check
 * on whether a month's hotel acquisitions are complete. The list readers query Entity Framework
 * contexts and copy each entity into a fresh model object with GestioneDB.CopiaProprieta, so
 * callers get ObservableCollections that do not depend on the disposed context. The other methods
 * build raw SQL, bind values through Varie.ImpostaParametro, open the context's connection
 * themselves and read rows with a DbDataReader. Each method creates and disposes its own context,
 * so no state is shared and calls can come in any order; the company filters read
 * InfoGlobali.IdAziendaCorrente at call time.
 */
using System;
using System.Linq;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations;
using Libreria.DataContext;
using System.Data;
using Microsoft.EntityFrameworkCore;
using Libreria;
using LiquidazioneIva.Model;
using Libreria.Model;
using System.Data.Common;
using LibreriaContabilita.Model;

namespace LiquidazioneIva.DataAccess
{
    public class LiquidazioneIvaProvider
    {
        public LiquidazioneIvaProvider()
        {

        }
        /// <summary>
        /// Builds the activity picker list. A placeholder with a default Id comes first, then every
        /// activity of the current company whose swAttivitaNoContabile is null or false.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {

            ObservableCollection<Aziendeattivita> AL = new ObservableCollection<Aziendeattivita>();

            // The placeholder reuses the AZZ variable, which is reassigned to a new object for
            // each real activity, so the placeholder itself is never overwritten.
            Aziendeattivita AZZ = new Aziendeattivita();

            AZZ.Descrizione = "Tutte le attività";
            AL.Add(AZZ);

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

                // Each projected row carries its own aziendeattivitadatiannuali rows, matched on
                // IdAttivita, which later become ListaEsercizi.
                var list = from attivita in DNROC.aziendeattivita
                           where attivita.IdAziende == InfoGlobali.IdAziendaCorrente && (attivita.swAttivitaNoContabile == null || attivita.swAttivitaNoContabile == false)
                           select new
                           {
                               attivita.Id,
                               attivita.Codice,
                               attivita.Descrizione,
                               attivita.DataInizioAttivita,
                               attivita.DataFineAttivita,
                               attivita.Atecofin2007,
                               attivita.DescrizioneAttivita2007,
                               attivita.Atecofin2025,
                               attivita.DescrizioneAttivita2025,
                               attivita.IdSede,
                               atd = DNROC.aziendeattivitadatiannuali.Where(da => da.IdAttivita == attivita.Id).ToList(),
                           };

                foreach (var item in list)
                {
                    // A new instance on every pass is required; without it the collection would
                    // hold the same object several times.
                    AZZ = new Aziendeattivita();
                    AZZ.Id = item.Id;
                    AZZ.Codice = item.Codice;
                    AZZ.Descrizione = item.Descrizione;
                    AZZ.DataInizioAttivita = item.DataInizioAttivita;
                    AZZ.DataFineAttivita = item.DataFineAttivita;
                    AZZ.Atecofin2007 = item.Atecofin2007;
                    AZZ.DescrizioneAttivita2007 = item.DescrizioneAttivita2007;
                    AZZ.Atecofin2025 = item.Atecofin2025;
                    AZZ.DescrizioneAttivita2025 = item.DescrizioneAttivita2025;
                    AZZ.IdSede = item.IdSede;
                    AZZ.ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>();

                    foreach (var item1 in item.atd)
                    {
                        Aziendeattivitadatiannuali aaa = new Aziendeattivitadatiannuali();
                        // Copying into a new model object keeps the returned items separate from
                        // the entities of the context, which is disposed when the using block
                        // ends.
                        GestioneDB.CopiaProprieta(item1, aaa);
                        AZZ.ListaEsercizi.Add(aaa);
                    }
                    
                    AL.Add(AZZ);
                }
            }

            // The count includes the placeholder. With one real activity the count is 2, so the
            // placeholder is dropped and only that activity is offered. With no activities the
            // placeholder stays alone. With three activities the count is 4 and the placeholder is
            // kept.
            if (AL.Count() == 2) AL.RemoveAt(0);

            return AL;
        }

        /// <summary>
        /// Reads every sezionaliiva row, with no company filter or ordering here, and copies each
        /// into a Sezionaliiva model.
        /// </summary>
        internal ObservableCollection<Sezionaliiva> GetSezionaliIva()
        {
            ObservableCollection<Sezionaliiva> SeziL = new ObservableCollection<Sezionaliiva>();
            Sezionaliiva SeziI = new Sezionaliiva();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

                foreach (sezionaliiva sez in DNROC.sezionaliiva)
                {
                    SeziI = new Sezionaliiva();
                    GestioneDB.CopiaProprieta(sez, SeziI);
                    SeziL.Add(SeziI);
                }
            }

            return SeziL;


        }

        /// <summary>
        /// Works on LibreriaFilesContext rather than LibreriaDBContext and copies every tabf24 row
        /// into a Tabf24 model.
        /// </summary>
        internal ObservableCollection<Tabf24> CaricaCodiciF24()
        {
            ObservableCollection<Tabf24> TL = new ObservableCollection<Tabf24>();

            using (LibreriaFilesContext DNROC = new LibreriaFilesContext())
            {
                foreach (tabf24 sez in DNROC.tabf24)
                {
                    Tabf24 SeziI = new Tabf24();
                    GestioneDB.CopiaProprieta(sez, SeziI);
                    TL.Add(SeziI);
                }
            }

            return TL;
        }

        /// <summary>
        /// Returns true when the acquisitions for the month are taken as complete and false
        /// otherwise. sw starts true and can only be cleared. TrovatoSoggiorno records whether any
        /// hotel link with a stay sub-account exists.
        /// </summary>
        public bool ctrAcquisizioni(DateTime datainiziomese, DateTime datafinemese)
        {
            bool sw = true;
            bool TrovatoSoggiorno = false;

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Only links that have a stay sub-account, given either by Id or by code, take
                // part.
                foreach (raccordihotel rac in DNROC.raccordihotel.Where(x => x.IdSottocontoSoggiorno != null || x.SottocontoSoggiorno != null))
                {
                    // A single link whose last accounting pass falls before the month end date is
                    // enough to return false. For example, a last pass on day 28 of a 31-day month
                    // gives false.
                    if (rac.DataUltimoPassaggioContabilita < datafinemese) sw = false;
                    TrovatoSoggiorno = true;
                }
            }


            // When no qualifying link exists, the SQL checks are skipped and the method returns
            // true.
            if (sw && TrovatoSoggiorno)
            {
                // This is a single batch. #appoggio holds the latest corrispettivi date per
                // sezionale in the period. #appoggio1 keeps sections with register 'C', type 'A'
                // and a causale. #appoggio2 pairs each such date with its causale. The last select
                // reads the company's prima nota rows. The temp tables exist only in this session,
                // so the batch must run as one command.
                string strg = String.Format(@"select max(DataCorrispettivi) as data, sezionale into #appoggio from corrispettivi where DataCorrispettivi >= @datamin and  DataCorrispettivi <= @datamax group by sezionale; ");

                strg += "select Id, Sezionale, IdCausaleCorrispettivi into #appoggio1 from sezionaliiva where RegistroIVA = 'C' and IdCausaleCorrispettivi is not null and TipoSezionaleCorrispettivi = 'A' AND Sezionale IN ";
                strg += "(SELECT Sezionale FROM #appoggio WHERE sezionaliiva.Sezionale = #appoggio.Sezionale) ";

                strg += "select #appoggio.data, #appoggio1.IdCausaleCorrispettivi into #appoggio2 from #appoggio1 ";
                strg += "inner join #appoggio on #appoggio.Sezionale = #appoggio1.Sezionale; ";

                strg += "select * from primanota where IdAzienda = @idazienda and id in ";
                strg += "(select id from #appoggio2 where #appoggio2.data = primanota.DataRegistrazione and primanota.IdCausaleContabile = #appoggio2.IdCausaleCorrispettivi); ";

                // num counts the rows returned by the final select of the batch.
                int num = 0;
                using (LibreriaDBContext DNROC = new LibreriaDBContext())
                {
                    var ConnessioneDati = DNROC.Database.GetDbConnection();
                    using (var cmd = ConnessioneDati.CreateCommand())
                    {
                        cmd.CommandText = strg;
                        cmd.Parameters.Add(Varie.ImpostaParametro("@datamin", datainiziomese, DbType.DateTime));
                        cmd.Parameters.Add(Varie.ImpostaParametro("@datamax", datafinemese, DbType.DateTime));
                        cmd.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));
                        // The command comes from the connection returned by GetDbConnection, so
                        // that connection has to be opened before ExecuteReader. Disposing the
                        // context releases it.
                        DNROC.Database.OpenConnection();
                        // The timeout is in seconds, so this allows ten minutes.
                        cmd.CommandTimeout = 600;

                        using (DbDataReader rdr = cmd.ExecuteReader())
                        {
                            while (rdr.Read())
                            {
                                num++;
                            }
                        }
                    }
                }

                // The count of qualifying 'C'/'A' sections is subtracted. Example: 3 prima nota
                // rows and 2 sections leave 1. With 2 rows and 2 sections, num drops to 0.
                if(num != 0)
                {
                    strg = $"select Id from sezionaliiva where RegistroIVA = 'C' and IdCausaleCorrispettivi is not null and TipoSezionaleCorrispettivi = 'A'";

                    using (LibreriaDBContext DNROC = new LibreriaDBContext())
                    {
                        var ConnessioneDati = DNROC.Database.GetDbConnection();
                        using (var cmd = ConnessioneDati.CreateCommand())
                        {
                            cmd.CommandText = strg;
                            DNROC.Database.OpenConnection();

                            using (DbDataReader rdr = cmd.ExecuteReader())
                            {
                                while (rdr.Read())
                                {
                                    num--;
                                }
                            }
                        }
                    }

                }

                // A positive remainder, such as 1 in the example above, clears sw. Zero or a
                // negative value leaves the earlier result unchanged.
                if (num > 0) sw = false;
            }
            return sw;

        }
        /// <summary>
        /// Returns the documents settled by one collection entry. Each row is one partiteincassi
        /// line, joined through bridator due date and partita to the prima nota that holds the VAT
        /// protocol.
        /// </summary>
        public ObservableCollection<Incassi> LeggiIncassi(int idincasso)
        {
            ObservableCollection<Incassi> incl = new ObservableCollection<Incassi>();

            string campi;

            // Only partiteincassi.Importo is read per line. NumeroDocumento and DataDocumento come
            // from the partita, and ProtocolloIva comes from its prima nota.
            campi = "select partite.NumeroDocumento, partite.DataDocumento, partiteincassi.Importo, primanota.ProtocolloIva from partiteincassi ";
            campi += "inner join partitescadenze on partitescadenze.id = partiteincassi.IdScadenza ";
            campi += "inner join partite on partite.id = partitescadenze.IdPartite ";
            campi += "inner join primanota on primanota.id = partite.IdPrimaNota ";


            campi += "where IdPrimaNotaConti = @idincasso ";

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var connessionedati = DNROC.Database.GetDbConnection();
                using (var cmd = connessionedati.CreateCommand())
                {

                    cmd.CommandText = campi;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idincasso", idincasso, DbType.Int32));



                    DNROC.Database.OpenConnection();

                    cmd.CommandTimeout = 600;

                    using (DbDataReader rdr = cmd.ExecuteReader())
                    {
                        while (rdr.Read())
                        {
                            Incassi inc = new Incassi();


                            // These two columns are cast without a DBNull check, so a null in
                            // either throws InvalidCastException.
                            inc.NumeroDocumento = (string)rdr["NumeroDocumento"];
                            inc.DataDocumento = (DateTime)rdr["DataDocumento"];
                            // When the column is null, the property keeps its default value.
                            if (rdr["ProtocolloIva"] != DBNull.Value) inc.Protocollo = (int)rdr["ProtocolloIva"];
                            if (rdr["Importo"] != DBNull.Value) inc.Importo = (decimal)rdr["Importo"];

                            incl.Add(inc);

                        }
                        rdr.Close();

                    }
                }
            }
            return incl;
        }

        /// <summary>
        /// Finds the partite of Tipo 'F' for the given customer or supplier whose date and number
        /// match exactly, together with the exercise and VAT protocol of their prima nota. Importo
        /// is not read, so it keeps its default.
        /// </summary>
        public ObservableCollection<Incassi> LeggiPagamenti(DateTime datadocumento, string numerodocumento, int idclifor)
        {
            ObservableCollection<Incassi> incl = new ObservableCollection<Incassi>();

            string campi;

            campi = "select partite.NumeroDocumento, partite.DataDocumento, primanota.ProtocolloIva, primanota.Esercizio from partite ";
            campi += "inner join primanota on primanota.id = partite.IdPrimaNota ";
            campi += "where partite.DataDocumento = @data and partite.NumeroDocumento = @numero and partite.Tipo = 'F' and partite.IdClifor = @idclifor ";
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var connessionedati = DNROC.Database.GetDbConnection();
                using (var cmd = connessionedati.CreateCommand())
                {

                    cmd.CommandText = campi;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@data", datadocumento, DbType.DateTime));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@numero", numerodocumento, DbType.String));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idclifor", idclifor, DbType.Int32));



                    DNROC.Database.OpenConnection();

                    cmd.CommandTimeout = 600;

                    using (DbDataReader rdr = cmd.ExecuteReader())
                    {
                        while (rdr.Read())
                        {
                            Incassi inc = new Incassi();

                            // Esercizio, NumeroDocumento and DataDocumento are cast without DBNull
                            // checks. Only ProtocolloIva tolerates null.
                            inc.Esercizio = (int)rdr["Esercizio"];
                            inc.NumeroDocumento = (string)rdr["NumeroDocumento"];
                            inc.DataDocumento = (DateTime)rdr["DataDocumento"];
                            if (rdr["ProtocolloIva"] != DBNull.Value) inc.Protocollo = (int)rdr["ProtocolloIva"];


                            incl.Add(inc);

                        }
                        rdr.Close();

                    }
                }
            }
            return incl;
        }


        /// <summary>
        /// Returns DataDocumento from a partita linked to the given prima nota, or
        /// DateTime.MinValue when no row matches. Callers can test for that value.
        /// </summary>
        public DateTime LeggiDataDocumento(int idpn)
        {
            DateTime dataout = DateTime.MinValue;

            string campi;

            campi = "select DataDocumento from partite ";
            campi += "where IdPrimaNota  = @idpn ";
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var connessionedati = DNROC.Database.GetDbConnection();
                using (var cmd = connessionedati.CreateCommand())
                {

                    cmd.CommandText = campi;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idpn", idpn, DbType.Int32));



                    DNROC.Database.OpenConnection();

                    cmd.CommandTimeout = 600;

                    using (DbDataReader rdr = cmd.ExecuteReader())
                    {
                        while (rdr.Read())
                        {
                            dataout = (DateTime)rdr["DataDocumento"];
                            // Only the first row is used. The query has no ORDER BY, so when
                            // several partite share the prima nota, the database decides which
                            // date comes back.
                            break;

                        }
                        rdr.Close();

                    }
                }
            }
            return dataout;
        }
    }
}
