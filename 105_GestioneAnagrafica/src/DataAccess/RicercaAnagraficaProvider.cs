/*
 * Reads registry records from the anagrafica table into Anagrafica objects, either with raw SQL
 * run on the context's own connection or, for a single record, with an Entity Framework query.
 * GetAnagraficheFiltrate and GetDestinazioniFiltrate filter nothing in SQL: they reload the full
 * list from GetAnagrafiche or GetAnagraficaDestinazioni and filter it in memory.
 * GetAnagraficaDestinazioni joins each record to its destinations and to municipality and province
 * lookups, builds the full legal address, and sorts by RagionprineVane. GetAnagrafica finds one
 * record by fiscal code and hands it, with the still-open context, to
 * GestioneAnagraficaProvider.GetAnagrafica. Each method opens and disposes its own
 * LibreriaDBContext, so no state is shared between calls.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
using Microsoft.EntityFrameworkCore;


namespace GestioneAnagrafica.DataAccess
{

#nullable enable
    public static class RicercaAnagraficaProvider
    {
        public static string NomeDLL = "GestioneAnagrafica";
        /// <summary>
        /// Returns a new collection on every call, holding every row of anagrafica in the order the
        /// database returns them, with no filtering and no sorting.
        /// </summary>
        public static ObservableCollection<Anagrafica> GetAnagrafiche()
        {
            ObservableCollection<Anagrafica> Table = new ObservableCollection<Anagrafica>();

            // string.Format with no arguments returns the text unchanged, so the query takes no
            // parameters.
            string strSQL = string.Format("Select Id, TipoSoggetto, Cognome, Nome, RagionprineVane, CodiceFiscale from anagrafica ");

            using (var db = new LibreriaDBContext())
            {
                using (DbCommand command = db.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = strSQL;
                    // The command was created from the context's connection, and ExecuteReader
                    // needs that connection open, so this call must come before it.
                    db.Database.OpenConnection();
                    using (var reader = command.ExecuteReader())
                    {
                        while (reader.Read())
                        {

                            var e = new Anagrafica();

                            // Id and TipoSoggetto are cast directly, so these columns must not be
                            // NULL; the four optional columns below stay unset on the object when
                            // NULL.
                            e.Id = (int)reader["Id"];
                            e.TipoSoggetto = (string)reader["TipoSoggetto"];
                            if (reader["Cognome"] != DBNull.Value)
                            { e.Cognome = (string)reader["Cognome"]; };
                            if (reader["Nome"] != DBNull.Value)
                            { e.Nome = (string)reader["Nome"]; };
                            if (reader["RagionprineVane"] != DBNull.Value)
                            {
                                e.RagionprineVane = (string)reader["RagionprineVane"];
                            }
                            if (reader["CodiceFiscale"] != DBNull.Value)
                            {
                                e.CodiceFiscale = (string)reader["CodiceFiscale"];
                            }


                            Table.Add(e);
                        }
                    }
                }
            }

            return Table;
        }


        /// <summary>
        /// tiporicerca picks the filter: "C" exact Id, "R" RagionprineVane, "F" CodiceFiscale. Any
        /// other value, null included, returns the whole list unfiltered.
        /// </summary>
        internal static IEnumerable<Anagrafica> GetAnagraficheFiltrate(string tiporicerca, string StringaVaiA)
        {
            ObservableCollection<Anagrafica> Table = GetAnagrafiche();
            switch (tiporicerca)
            {
                case "C": // Codice interno
                    // Convert.ToInt16 runs once per row, and StringaVaiA must be numeric text
                    // within -32768..32767 or it throws; "42" keeps only the record with Id 42.
                    Table = new ObservableCollection<Anagrafica>((Table.Where(c => c.Id == Convert.ToInt16(StringaVaiA))));
                    break;
                case "R": // Ragione sociale
                    // Both sides are upper-cased, so "abc" matches "Studio ABC"; records with a
                    // null RagionprineVane are left out instead of being compared.
                    Table = new ObservableCollection<Anagrafica>((Table.Where(c => (c.RagionprineVane != null) && (c.RagionprineVane.ToUpper().Contains(StringaVaiA.ToUpper())))));
                    break;
                case "F": // Codice Fiscale
                    // Same case-insensitive substring match as above, on CodiceFiscale; a partial
                    // code such as its first characters also matches.
                    Table = new ObservableCollection<Anagrafica>((Table.Where(c => (c.CodiceFiscale != null) && (c.CodiceFiscale.ToUpper().Contains(StringaVaiA.ToUpper())))));
                    break;
            }
            return Table;
        }

        /// <summary>
        /// Uses exact equality on CodiceFiscale and takes the first match, or returns null. The
        /// found entity and the same context go to GestioneAnagraficaProvider.GetAnagrafica, so
        /// that call must run before the using block disposes the context.
        /// </summary>
        public static Anagrafica? GetAnagrafica(String CodiceFiscale)
        {
            using (var db = new LibreriaDBContext())
            {
                var Tab = db.anagrafica.FirstOrDefault(x => x.CodiceFiscale == CodiceFiscale);
                if (Tab != null)
                {
                    return GestioneAnagraficaProvider.GetAnagrafica(db, Tab);
                }
                else return null;
            }
        }

        // Destinazioni
        // ======================================================================

        public static ObservableCollection<Anagrafica> GetAnagraficaDestinazioni()
        {
            ObservableCollection<Anagrafica> Table = new ObservableCollection<Anagrafica>();
            using (var db = new LibreriaDBContext())
            {
                string strSQL = string.Format("SELECT anagrafica.Id, anagrafica.RagionprineVane, ");
                strSQL = strSQL + "anagrafica.ComuneLegale, anagrafica.CapLegale, anagrafica.LocalitaLegale, ";
                strSQL = strSQL + "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale,anagrafica.NumeroCivicoLegale, anagrafica.ComuneLegale, ";
                strSQL = strSQL + "clifordestinazioni.swNonAttiva, ";
                // The lookup columns are aliased as descrizionecomune, capcomune, SiglaNazione and
                // Provincia, because the reader below reads columns by these names.
                strSQL = strSQL + "ZENRELOR_Files.dbo.comuni.Descrizione as descrizionecomune, ZENRELOR_Files.dbo.comuni.cap as capcomune, ZENRELOR_Files.dbo.comuni.CodiceAuto as SiglaNazione, ";
                strSQL = strSQL + "ZENRELOR_Files.dbo.province.CodiceAuto as Provincia ";
                strSQL = strSQL + "FROM anagrafica ";
                // Inner join: a record appears once for each of bridator destinations and not at all if
                // it has none.
                strSQL = strSQL + "inner join clifordestinazioni on clifordestinazioni.IdAnagrafica = anagrafica.Id ";
                // Left joins keep the record when no municipality matches ComuneLegale. Those
                // lookup columns then come back as DBNull and are skipped. The province is reached
                // through comuni.IdProvince, so it is also NULL when the municipality is.
                strSQL = strSQL + "left outer join ZENRELOR_Files.dbo.comuni on zenrelor_files.dbo.comuni.CodiceCatastale = anagrafica.ComuneLegale ";
                strSQL = strSQL + "left outer join ZENRELOR_Files.dbo.province on zenrelor_files.dbo.province.Id = comuni.IdProvince ";


                using (DbCommand command = db.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = strSQL;
                    db.Database.OpenConnection();
                    using (var reader = command.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            var e = new Anagrafica();
                            e.Id = (int)reader["Id"];
                            // RagionprineVane is cast without a DBNull check, so a destination
                            // owner with no company name throws.
                            e.RagionprineVane = (string)reader["RagionprineVane"];

                            // Calcolo Indirizzo
                            int? tipi = null;
                            // Missing address parts default to empty strings, while the address
                            // type defaults to null; Varie.IndirizzoComuneCompleto combines the
                            // three into IndirizzoLegaleCompleto.
                            string indi = string.Empty;
                            string civi = string.Empty;
                            if (reader["TipologiaIndirizzoLegale"] != DBNull.Value)
                            {
                                // A non-null value must be a boxed int for this unboxing to (int?)
                                // to succeed.
                                tipi = (int?)reader["TipologiaIndirizzoLegale"];
                            }
                            if (reader["IndirizzoLegale"] != DBNull.Value)
                            {
                                indi = (string)reader["IndirizzoLegale"];
                            }
                            if (reader["NumeroCivicoLegale"] != DBNull.Value)
                            {
                                civi = (string)reader["NumeroCivicoLegale"];
                                ;
                            }
                            e.IndirizzoLegaleCompleto = Varie.IndirizzoComuneCompleto(tipi, indi, civi);


                            // Calcolo Comune
                            if (reader["ComuneLegale"] != DBNull.Value)
                            {
                                // The municipality description, postcode and province are read
                                // only when ComuneLegale itself is present.
                                e.ComuneLegale = (string)reader["ComuneLegale"];
                                if (reader["descrizionecomune"] != DBNull.Value)
                                {
                                    e.DescrizioneComuneLegale = (string)reader["descrizionecomune"];
                                }

                                if (reader["capcomune"] != DBNull.Value)
                                {
                                    // The lookup postcode is stored as int? in CapComuneLegale,
                                    // separately from CapLegale, which is read as a string below.
                                    e.CapComuneLegale = (int?)reader["capcomune"];
                                }

                                if (reader["Provincia"] != DBNull.Value)
                                {
                                    e.CodiceAutoLegale = (string)reader["Provincia"];
                                }

                            }

                            // Altri dati
                            if (reader["CapLegale"] != DBNull.Value)
                            {
                                e.CapLegale = (string)reader["CapLegale"];
                            }
                            if (reader["LocalitaLegale"] != DBNull.Value)
                            {
                                e.LocalitaLegale = (string)reader["LocalitaLegale"];
                            }

                            // Cerco la sigla nazionalita se cè la metto, altrimenti uso sigla provincia
                            if (reader["SiglaNazione"] != DBNull.Value)
                            {
                                // This runs after the province assignment, so a non-empty
                                // SiglaNazione overwrites it. Province "AA" with sigla "BB" ends
                                // as "BB", while an empty or NULL sigla keeps "AA".
                                string sigla = (string)reader["SiglaNazione"];
                                if (!string.IsNullOrEmpty(sigla)) e.CodiceAutoLegale =  sigla;

                            }


                            if (reader["swNonAttiva"] != DBNull.Value)
                            {
                                // NonAttiva gets its text only when swNonAttiva is true; false or
                                // NULL leaves it unset.
                                e.swNonAttiva = (bool?)reader["swNonAttiva"];
                            }

                            if (e.swNonAttiva==true)
                            {
                                e.NonAttiva = "Non attiva";
                            };

                            Table.Add(e);


                        }
                    }
                }
            }
            // Riordino essendo aggiunte da database in maniera sparsa
            ObservableCollection<Anagrafica> TableRit = new ObservableCollection<Anagrafica>(Table.OrderBy    (x => x.RagionprineVane));
            // OrderBy is stable, so the repeated rows of one record with several destinations stay
            // next to each other after sorting by RagionprineVane.
            return TableRit;
        }



        /// <summary>
        /// Reloads every destination row and keeps the case-insensitive substring matches on
        /// RagionprineVane; an empty StringaVaiA keeps all rows.
        /// </summary>
        internal static IEnumerable<Anagrafica> GetDestinazioniFiltrate(string StringaVaiA)
        {
            ObservableCollection<Anagrafica> Table = GetAnagraficaDestinazioni();

            Table = new ObservableCollection<Anagrafica>((Table.Where(c => c.RagionprineVane.ToUpper().Contains(StringaVaiA.ToUpper()))));

            return Table;
        }

    


    }
#nullable restore

}
