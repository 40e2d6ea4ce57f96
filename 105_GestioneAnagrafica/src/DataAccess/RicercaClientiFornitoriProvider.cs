/*
 * Loads customer and supplier records (clifor rows joined with their anagrafica row) into
 * ClientiFornitori objects. GetClientiFornitori runs a hand-built SQL join that also pulls comune,
 * province and payment-term data, maps each row column by column with DBNull checks, and returns
 * the list sorted by company name. GetClientiFornitoriRidotta builds a lighter, unsorted list
 * through an EF join, and GetAgente turns one code into a "code name" label.
 * GetClientiFornitoriFiltrati reruns the full query on every call and filters the result in memory
 * by a one-letter search mode. Each method creates and disposes its own LibreriaDBContext, so no
 * connection outlives a call.
 */
using GestioneAnagrafica.Model;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;

namespace GestioneAnagrafica.DataAccess
{
    public static class RicercaClientiFornitoriProvider
    {
        public static string NomeDLL = "GestioneAnagrafica";

        /// <summary>
        /// Returns every clifor that has a matching anagrafica row, with address, locality and
        /// payment text already formatted for display, ordered by RagionprineVane.
        /// </summary>
        public static ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            Comuni comuni = new();
            ObservableCollection<ClientiFornitori> lstClientiFornitori = new();
            lstClientiFornitori.Clear();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {

                string stringaSqlQuery = string.Format("SELECT clifor.Id, clifor.Codice, clifor.IdAnagrafica, clifor.IdSettoreAttivita, clifor.TipoBlackList, ");
                stringaSqlQuery += "clifor.Zona, clifor.swInvioDocumentiPdf, clifor.IdCliforAccorpaStames, clifor.Iban, clifor.htlTipoCliente, clifor.DataFineUtilizzo, ";
                stringaSqlQuery += "anagrafica.RagionprineVane, anagrafica.CodiceFiscale, anagrafica.PartitaIva, anagrafica.DescrizioneInterna, ";
                stringaSqlQuery += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale, ";
                stringaSqlQuery += "anagrafica.RicercaBreve, anagrafica.NumeroTelefono1, anagrafica.ComuneLegale, anagrafica.LocalitaLegale, anagrafica.IndirizzoEmail, ";
                stringaSqlQuery += "comuni.Descrizione, comuni.IdProvince, province.CodiceAuto, province.IdRegioni, ";
                stringaSqlQuery += "tipipagamenti.Codice as CondizionePagamento, tipipagamenti.Descrizione as descritippag ";
                stringaSqlQuery += "FROM clifor ";
                // The INNER JOIN drops any clifor whose IdAnagrafica has no anagrafica row. The
                // LEFT joins below keep the row and leave comune, province and payment columns as
                // DBNull when nothing matches.
                stringaSqlQuery += "INNER JOIN anagrafica ON anagrafica.ID = clifor.IdAnagrafica ";
                stringaSqlQuery += "LEFT OUTER JOIN ZENRELOR_Files.dbo.comuni ON comuni.CodiceCatastale = anagrafica.ComuneLegale ";
                stringaSqlQuery += "LEFT OUTER JOIN ZENRELOR_Files.dbo.province ON province.Id = comuni.IdProvince ";
                stringaSqlQuery += "LEFT OUTER JOIN tipipagamenti ON tipipagamenti.Codice = clifor.CondizionePagamento ";

                using (var cmd = ctx.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = stringaSqlQuery;
                    // The command is created on the raw connection of the context, so the
                    // connection must be opened explicitly before ExecuteReader; disposing ctx at
                    // the end of the using block releases it.
                    ctx.Database.OpenConnection();
                    using (var res = cmd.ExecuteReader())
                    {
                        while (res.Read())
                        {
                            ClientiFornitori TipiIndu = new();
                            TipiIndu.Id = (int)res["Id"];
                            TipiIndu.IdAnagrafica = (int)res["IdAnagrafica"];
                            TipiIndu.Codice = (int)res["Codice"];
                            // Cast without a DBNull check: a row with a null RagionprineVane throws
                            // here, and the sort and the "R" filter rely on it being non-null.
                            TipiIndu.RagionprineVane = (string)res["RagionprineVane"];
                            if (!res["CodiceFiscale"].Equals(System.DBNull.Value)) TipiIndu.CodiceFiscale = (string)res["CodiceFiscale"];
                            if (!res["PartitaIva"].Equals(System.DBNull.Value)) TipiIndu.PartitaIva = (string)res["PartitaIva"];
                            // When there is no internal description, the company name takes bridator
                            // place so the "I" filter and the display always have text; line 89
                            // repeats this for empty strings.
                            if (!res["DescrizioneInterna"].Equals(System.DBNull.Value)) TipiIndu.DescrizioneInterna = (string)res["DescrizioneInterna"]; else TipiIndu.DescrizioneInterna = (string)res["RagionprineVane"];
                            if (!res["RicercaBreve"].Equals(System.DBNull.Value)) TipiIndu.RicercaBreve = (string)res["RicercaBreve"];
                            // The column arrives boxed as a short, and unboxing a short straight
                            // to int? would throw InvalidCastException, so it is unboxed to short?
                            // first and then widened.
                            if (!res["IdSettoreAttivita"].Equals(System.DBNull.Value)) TipiIndu.IdSettoreAttivita = (int?)(short?)res["IdSettoreAttivita"];
                            if (!res["TipoBlackList"].Equals(System.DBNull.Value)) TipiIndu.TipoBlackList = (string)res["TipoBlackList"];
                            // Joins code and description with one space, e.g. code "30" and
                            // description "Bonifico" give "30 Bonifico".
                            if (!res["CondizionePagamento"].Equals(System.DBNull.Value)) TipiIndu.CondizionePagamento = (string)res["CondizionePagamento"] + " " + (string)res["descritippag"];
                            if (!res["NumeroTelefono1"].Equals(System.DBNull.Value)) TipiIndu.Telefono = (string)res["NumeroTelefono1"];
                            if (!res["ComuneLegale"].Equals(System.DBNull.Value))
                            {
                                var codice = (string)res["Comunelegale"];
                                // A ComuneLegale code beginning with "Z" is stored as Nazione, and
                                // region and province are left unset. Any other code fills
                                // IdRegione and IdProvincia from the comuni/province join.
                                if (codice.StartsWith("Z")) TipiIndu.Nazione = codice;
                                else
                                {
                                    // IdRegioni arrives boxed as a byte, so it is unboxed to byte?
                                    // and then widened to short?.
                                    if (!res["IdRegioni"].Equals(System.DBNull.Value)) TipiIndu.IdRegione = (short?)(byte?)res["IdRegioni"];
                                    if (!res["IdProvince"].Equals(System.DBNull.Value)) TipiIndu.IdProvincia = (short?)res["IdProvince"];
                                }
                            }
                            // Missing address parts stay null or empty rather than DBNull, so
                            // IndirizzoComuneCompleto always receives typed values.
                            int? d = null;
                            string i = string.Empty;
                            string c = string.Empty;
                            if (!res["TipologiaIndirizzoLegale"].Equals(System.DBNull.Value)) d = (int?)res["TipologiaIndirizzoLegale"];
                            if (!res["IndirizzoLegale"].Equals(System.DBNull.Value)) i = (string)res["IndirizzoLegale"];
                            if (!res["NumeroCivicoLegale"].Equals(System.DBNull.Value)) c = (string)res["NumeroCivicoLegale"];
                            TipiIndu.Indirizzo = Varie.IndirizzoComuneCompleto(d, i, c);
                            if (!res["Descrizione"].Equals(System.DBNull.Value)) TipiIndu.Localita = (string)res["Descrizione"];

                            // Appends the province code in parentheses, e.g. "Milano" with "MI"
                            // becomes "Milano (MI)".
                            if (!res["CodiceAuto"].Equals(System.DBNull.Value)) TipiIndu.Localita = TipiIndu.Localita + " (" + (string)res["CodiceAuto"] + ")";
                            if (!res["Zona"].Equals(System.DBNull.Value)) TipiIndu.Zona = (string)res["Zona"];
                            if (!res["IndirizzoEmail"].Equals(System.DBNull.Value)) TipiIndu.Email = (string)res["IndirizzoEmail"];
                            if (!res["swInvioDocumentiPdf"].Equals(System.DBNull.Value)) TipiIndu.swInvioDocumentiPdf = (bool?)res["swInvioDocumentiPdf"];
                            if (!res["IdCliforAccorpaStames"].Equals(System.DBNull.Value)) TipiIndu.IdCliforAccorpaStames = (int?)res["IdCliforAccorpaStames"];
                            if (!res["Iban"].Equals(System.DBNull.Value)) TipiIndu.Iban = (string)res["Iban"];
                            // Covers an internal description that is present but empty; the DBNull
                            // case was handled when the field was first read.
                            if (string.IsNullOrEmpty(TipiIndu.DescrizioneInterna)) TipiIndu.DescrizioneInterna = TipiIndu.RagionprineVane;
                            if (!res["htlTipoCliente"].Equals(System.DBNull.Value)) TipiIndu.htlTipoCliente = (int?)res["htlTipoCliente"];
                            if (!res["DataFineUtilizzo"].Equals(System.DBNull.Value)) TipiIndu.DataFineUtilizzo = (DateTime?)res["DataFineUtilizzo"];

                            lstClientiFornitori.Add(TipiIndu);

                        }
                        res.Close();
                    }
                }


                // The sort runs in memory over the finished list. It cannot meet a null name,
                // because any such row has already thrown while being read.
                ObservableCollection<ClientiFornitori> lstClientiFornitoriOrdinata = new(lstClientiFornitori.OrderBy(x => x.RagionprineVane));

                return lstClientiFornitoriOrdinata;
            }


        }


        /// <summary>
        /// Returns the same kind of objects with identity, tax, search, sector, blacklist, payment,
        /// phone and zone fields only: no address, locality, email or IBAN. Rows keep the order the
        /// database returns.
        /// </summary>
        public static ObservableCollection<ClientiFornitori> GetClientiFornitoriRidotta()
        {
            Comuni comuni = new();
            ObservableCollection<ClientiFornitori> lstClientiFornitori = new();
            lstClientiFornitori.Clear();



            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The query is deferred. It is translated to SQL and runs only when the foreach
                // below enumerates it, which must happen while ctx is still alive. Payment text
                // comes through the tipipagamenti navigation instead of an explicit join.
                var aaa = ctx.clifor.Join(ctx.anagrafica,
                    Tclifor => Tclifor.IdAnagrafica,
                    Tana => Tana.Id,
                    (Tclifor, Tana) => new
                    {
                        Tclifor.Id,
                        Tclifor.IdAnagrafica,
                        Tana.RagionprineVane,
                        Tclifor.Codice,
                        Tana.CodiceFiscale,
                        Tana.PartitaIva,
                        Tana.DescrizioneInterna,
                        Tana.RicercaBreve,
                        Tclifor.IdSettoreAttivita,
                        Tclifor.TipoBlackList,
                        CondizionePagamento = Tclifor.tipipagamenti.Codice + " " + Tclifor.tipipagamenti.Descrizione,
                        Telefono = Tana.NumeroTelefono1,
                        ComuneLegale = Tana.ComuneLegale,
                        LocalitaLegale = Tana.LocalitaLegale,
                        Tclifor.Zona
                    });

                ClientiFornitori TipiIndu;
                foreach (var xx in aaa)
                {
                    TipiIndu = new ClientiFornitori();
                    TipiIndu.Id = xx.Id;
                    TipiIndu.IdAnagrafica = xx.IdAnagrafica;
                    TipiIndu.Codice = xx.Codice;
                    TipiIndu.RagionprineVane = xx.RagionprineVane;
                    TipiIndu.CodiceFiscale = xx.CodiceFiscale;
                    TipiIndu.PartitaIva = xx.PartitaIva;
                    // Same fallback as the full list: an empty or null internal description is
                    // replaced by the company name.
                    if (string.IsNullOrEmpty(xx.DescrizioneInterna)) TipiIndu.DescrizioneInterna = xx.RagionprineVane; else TipiIndu.DescrizioneInterna = xx.DescrizioneInterna;
                    TipiIndu.RicercaBreve = xx.RicercaBreve;
                    // Converted through short? to int?, the same way the full list converts
                    // IdSettoreAttivita.
                    TipiIndu.IdSettoreAttivita = (int?)(short?)xx.IdSettoreAttivita;
                    TipiIndu.TipoBlackList = xx.TipoBlackList;
                    TipiIndu.CondizionePagamento = xx.CondizionePagamento;
                    TipiIndu.Telefono = xx.Telefono;
                    TipiIndu.Zona = xx.Zona;
                    lstClientiFornitori.Add(TipiIndu);

                }


            }





            return lstClientiFornitori;
        }

        /// <summary>
        /// Finds the first clifor whose Codice equals codiceagente and returns its code and trimmed
        /// name, e.g. 12 and "Rossi Srl  " give "12 Rossi Srl". It returns an empty string when no
        /// row matches.
        /// </summary>
        public static string GetAgente(int codiceagente)
        {
            string stringaritorno = string.Empty;

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // FirstOrDefault with the predicate is translated into the query, so only one
                // projected row is read from the database.
                var aaa = ctx.clifor.Join(ctx.anagrafica,
                    Tagent => Tagent.IdAnagrafica,
                    Tanagr => Tanagr.Id,
                    (Tagent, Tanagr) => new
                    {
                        agentecodice = Tagent.Codice,
                        ragionprinevane = Tanagr.RagionprineVane,
                    }).FirstOrDefault(z => z.agentecodice == codiceagente);

                if (aaa != null) stringaritorno = aaa.agentecodice.ToString() + " " + aaa.ragionprinevane.Trim();
            }
            return stringaritorno;
        }


        /// <summary>
        /// Reloads the full sorted list and keeps the entries that match the mode: "C" exact code,
        /// "R" company name, "P" VAT number, "F" tax code, "I" internal description. The text modes
        /// are case-insensitive substring matches. Any other mode returns the whole list
        /// unfiltered.
        /// </summary>
        internal static IEnumerable<ClientiFornitori> GetClientiFornitoriFiltrati(string tiporicerca, string StringaVaiA)
        {
            var aaa = GetClientiFornitori();
            // Where keeps the input order, so every filtered result stays sorted by company name.
            switch (tiporicerca)
            {
                case "C":
                    // Convert.ToInt16 runs inside the lambda once per element. Text that is not a
                    // number throws FormatException, a value outside the short range throws
                    // OverflowException, and on an empty list no conversion happens.
                    aaa = new ObservableCollection<ClientiFornitori>(aaa.Where(c =>
                                       c.Codice == Convert.ToInt16(StringaVaiA)));
                    break;
                case "R":
                    // No null check is needed here because the full list never holds a null
                    // RagionprineVane.
                    aaa = new ObservableCollection<ClientiFornitori>(aaa.Where(c =>
                                        c.RagionprineVane.ToUpper().Contains(StringaVaiA.ToUpper())));
                    break;
                case "P":
                    aaa = new ObservableCollection<ClientiFornitori>(aaa.Where(c =>
                                        (c.PartitaIva != null) && c.PartitaIva.ToUpper().Contains(StringaVaiA.ToUpper())));
                    break;
                case "F":
                    aaa = new ObservableCollection<ClientiFornitori>(aaa.Where(c =>
                                        (c.CodiceFiscale != null) && c.CodiceFiscale.ToUpper().Contains(StringaVaiA.ToUpper())));
                    break;
                case "I":
                    // Rarely excludes anything, since the loader fills a missing internal
                    // description with the company name.
                    aaa = new ObservableCollection<ClientiFornitori>(aaa.Where(c =>
                                        (c.DescrizioneInterna != null) && c.DescrizioneInterna.ToUpper().Contains(StringaVaiA.ToUpper())));
                    break;
            }
            return aaa;
        }



    }

}
