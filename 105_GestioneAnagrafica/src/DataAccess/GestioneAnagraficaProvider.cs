/*
 * Loads, saves, merges and deletes anagrafica records and the tables tied to them, through
 * LibreriaDBContext, converting between the Libreria.Model entities and the
 * GestioneAnagrafica.Model view objects, mostly with GestioneDB.CopiaProprieta. Most methods open
 * their own context in a using block and dispose it before returning, so calls share no database
 * state. The overloads that take a DNROC argument let a caller run several steps on one context. A
 * contact is stored as two rows: an anagrafica row for the person, and a referenti row whose
 * IdAnagrafica points at the owner and whose IdReferente points at the person. Raw SQL is used for
 * the full list, the print lookup and the merge in Accorpa, which repoints every listed foreign
 * key column before deleting the old row.
 */
namespace GestioneAnagrafica.DataAccess
{
    #region Using Directives

    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.Data;
    using System.Diagnostics.CodeAnalysis;

    using Libreria;
    using Libreria.DataContext;
    using Libreria.Model;
    using Microsoft.Data.SqlClient;
    using System.Linq.Expressions;
    using Microsoft.EntityFrameworkCore;
    using System.Data.Common;
    using GestioneAnagrafica.Model;
    using System;
    using System.Linq;
    using Varie = GestioneAnagrafica.Varie;

    #endregion

    public static class GestioneAnagraficaProvider
    {
        public static string NomeDLL = "GestioneAnagrafica";

        /// <summary>
        /// 
        /// Restituisce le informazioni anagrafiche di un referente
        /// </summary>
        /// <param name="id"></param>
        /// <returns></returns>
        public static Model.Anagrafica GetAnagrafica(int id)
        {
            // Stays null when no row has this Id, and is then passed on to GetDatiAnagrafica as it
            // is.
            Libreria.Model.anagrafica anagrafica = null;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // The context must stay open until GetDatiAnagrafica returns, because that method
                // runs a further query on DNROC to load the contacts.
                anagrafica = DNROC.anagrafica.FirstOrDefault(x => x.Id == id);
                return GetDatiAnagrafica(DNROC, anagrafica);
            }
        }

        /// <summary>
        /// Looks the record up by IdMappatura instead of by Id.
        /// </summary>
        public static Model.Anagrafica GetAnagraficaMappata(int idmappatura)
        {
            Libreria.Model.anagrafica anagrafica = null;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                anagrafica = DNROC.anagrafica.FirstOrDefault(x => x.IdMappatura == idmappatura);
                // When nothing matches, null is returned at once and no contact query or
                // description lookup runs.
                if (anagrafica == null)
                    return null;
                return GetDatiAnagrafica(DNROC, anagrafica);
            }
        }
        /// <summary>
        /// The parameterless form keeps only the records that Varie.PersonaFisica accepts, because
        /// it passes true.
        /// </summary>
        public static ObservableCollection<Model.Anagrafica> GetAnagrafiche()
        {
            return GetAnagrafiche(true);
        }

        /// <summary>
        /// With solopersonefisiche false, every row of the table is returned. With true, only the
        /// rows whose TipoSoggetto Varie.PersonaFisica accepts are returned.
        /// </summary>
        public static ObservableCollection<Model.Anagrafica> GetAnagrafiche(bool solopersonefisiche)
        {
            ObservableCollection<Model.Anagrafica> l = new ObservableCollection<Model.Anagrafica>();
            using (LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // String.Format is given no arguments, so the text is used unchanged. The query
                // has no WHERE clause, so every row is read and the filter is applied in C#
                // further down.
                string com = String.Format("SELECT Id, RagionprineVane, Cognome, Nome, DataNascita, TipoSoggetto, Livello, Annotazioni, DescrizioneInterna from anagrafica");
                // The command is built on the context's own connection, so it runs outside EF
                // tracking and the rows are read by column name.
                using (DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = com;
                    // ExecuteReader needs an open connection, and a connection taken from
                    // GetDbConnection is not opened by EF until this call.
                    DNROC.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            Model.Anagrafica at = new Model.Anagrafica();
                            // TipoSoggetto and RagionprineVane are cast without a null check, so
                            // rows where either is null make the cast throw.
                            at.TipoSoggetto = (string)dr["TipoSoggetto"];
                            // PersonaFisica has to be set before the filter below, because the
                            // filter decides on it. TipoSoggetto is read first for the same
                            // reason.
                            at.PersonaFisica = Varie.PersonaFisica(at.TipoSoggetto);
                            // A row is kept when it is a persona fisica, or when the caller turned
                            // the filter off. Any other row is read and then dropped.
                            if (at.PersonaFisica || !solopersonefisiche)
                            {
                                at.Id = (int)dr["Id"];
                                at.RagionprineVane = (string)dr["RagionprineVane"];
                                // Each optional column is copied only when it is not DBNull, so a
                                // missing value leaves the property at its default instead of
                                // failing the cast.
                                if (!(dr["Cognome"] == DBNull.Value))
                                    at.Cognome = (string)dr["Cognome"];
                                if (!(dr["Nome"] == DBNull.Value))
                                    at.Nome = (string)dr["Nome"];
                                if (!(dr["DataNascita"] == DBNull.Value))
                                    at.DataNascita = (DateTime?)dr["DataNascita"];
                                if (!(dr["Livello"] == DBNull.Value))
                                    at.Livello = (string)dr["Livello"];
                                if (!(dr["Annotazioni"] == DBNull.Value))
                                    at.Annotazioni = (string)dr["Annotazioni"];
                                if (!(dr["DescrizioneInterna"] == DBNull.Value))
                                    at.DescrizioneInterna = (string)dr["DescrizioneInterna"];
                                // A null or empty DescrizioneInterna falls back to
                                // RagionprineVane, so lists always have some text to show. For
                                // example, DescrizioneInterna "" with RagionprineVane "Alfa" gives
                                // "Alfa".
                                if (String.IsNullOrEmpty(at.DescrizioneInterna))
                                    at.DescrizioneInterna = at.RagionprineVane;
                                l.Add(at);
                            }
                        }
                    }
                }
            }
            return l;
        }
        /// <summary>
        /// A public entry point for callers that already hold a context and a loaded entity. It
        /// does the same work as GetDatiAnagrafica.
        /// </summary>
        public static Model.Anagrafica GetAnagrafica(LibreriaDBContext DNROC, Libreria.Model.anagrafica a)
        {
            return GetDatiAnagrafica(DNROC, a);
        }
        /// <summary>
        /// Builds the view object from an entity that has already been loaded, and uses DNROC only
        /// for the contact query. The entity a must not be null, because its fields are read
        /// directly.
        /// </summary>
        internal static Model.Anagrafica GetDatiAnagrafica(LibreriaDBContext DNROC, Libreria.Model.anagrafica a)
        {
            Model.Anagrafica vo = new Model.Anagrafica();
            // Copies the entity's properties into vo first. The Varie description calls after it
            // read their codes from the entity a.
            GestioneDB.CopiaProprieta(a, vo);
            vo.DescrizioneLuogoNascita = Varie.DescrizioneComune(a.LuogoNascita);
            vo.DescrizioneComuneLegale = Varie.DescrizioneComune(a.ComuneLegale);
            vo.DescrizioneComuneDomicilio = Varie.DescrizioneComune(a.ComuneDomicilio);
            // PersonaFisica is derived from the TipoSoggetto code on each load, not taken from the
            // copied properties.
            vo.PersonaFisica = Varie.PersonaFisica(a.TipoSoggetto);
            vo.DescrizioneCodicePaeseEstero = Varie.DescrizioneComune(a.CodicePaeseEstero);
            // Legge i referenti dell'anagrafica

            vo.ListaReferenti = new ObservableCollection<Referenti>();
            // Joins each referenti row to the anagrafica row of the person it names (IdReferente
            // matched to anagrafica.Id), and keeps the links whose owner is a. ToList runs the
            // query in full before the loop starts.
            foreach (var rec in DNROC.referenti.Join(DNROC.anagrafica,
                            Tref => Tref.IdReferente, Tanag => Tanag.Id, (Tref, Tanag) => new { Tref, Tanag }).Where(x => x.Tref.IdAnagrafica == a.Id)
                            .Select(x => new { x.Tref, x.Tanag }).ToList())
            {
                Referenti ref1 = new Referenti();
                ref1.Id = rec.Tref.Id;
                // The owner's id comes from vo, while IdReferente and the personal fields come
                // from the joined anagrafica row of the contact.
                ref1.IdAnagrafica = vo.Id;
                ref1.IdReferente = rec.Tanag.Id;
                ref1.Cognome = rec.Tanag.Cognome;
                ref1.Nome = rec.Tanag.Nome;
                ref1.CodiceFiscale = rec.Tanag.CodiceFiscale;
                ref1.Telefono = rec.Tanag.NumeroTelefono1;
                ref1.Cellulare = rec.Tanag.NumeroCellulare;
                ref1.Email = rec.Tanag.IndirizzoEmail;
                ref1.Annotazioni = rec.Tanag.Annotazioni;
                // The two sw flags belong to the link, so they come from the referenti row and not
                // from the contact's anagrafica.
                ref1.swReferenteScaricoMerce = rec.Tref.swReferenteScaricoMerce;
                ref1.swAbilitato = rec.Tref.swAbilitato;
                vo.ListaReferenti.Add(ref1);
            }
            // Built from vo's legal address fields after the copy, so it reflects the values just
            // loaded.
            vo.IndirizzoLegaleCompleto = Varie.IndirizzoComuneCompleto(vo.TipologiaIndirizzoLegale, vo.IndirizzoLegale, vo.NumeroCivicoLegale);
            return vo;
        }

        /// <summary>
        /// Runs the same join as GetDatiAnagrafica, but projects in SQL into an anonymous type
        /// instead of setting each property by hand.
        /// </summary>
        public static ObservableCollection<Model.Referenti> GetListaReferenti(int idanagrafica)
        {
            ObservableCollection<Model.Referenti> lista = new ObservableCollection<Model.Referenti>();
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // The projection renames NumeroTelefono1, NumeroCellulare and IndirizzoEmail to
                // Telefono, Cellulare and Email, the names Model.Referenti uses. IdAnagrafica is
                // taken from the parameter.
                foreach (var rec in DNROC.referenti.Join(DNROC.anagrafica,
                            Tref => Tref.IdReferente, Tanag => Tanag.Id, (Tref, Tanag) => new { Tref, Tanag }).Where(x => x.Tref.IdAnagrafica == idanagrafica)
                            .Select(x => new { x.Tref.Id, IdAnagrafica = idanagrafica, x.Tref.IdReferente, x.Tanag.Cognome, x.Tanag.Nome, x.Tanag.CodiceFiscale, Telefono = x.Tanag.NumeroTelefono1, Cellulare = x.Tanag.NumeroCellulare, Email = x.Tanag.IndirizzoEmail, x.Tanag.Annotazioni, x.Tref.swReferenteScaricoMerce, x.Tref.swAbilitato }).ToList())
                {

                    Model.Referenti ref1 = new Model.Referenti();
                    // Each projected record is copied into a new Model.Referenti and added to the
                    // list. With no links, the list is returned empty.
                    GestioneDB.CopiaProprieta(rec, ref1);
                    lista.Add(ref1);
                }
            }
            return lista;
        }
        /// <summary>
        /// idreferente is the Id of a referenti row. The text returned is built from the anagrafica
        /// of the person that link names, in the form that tipostampa selects.
        /// </summary>
        public static string LeggiReferente(int? idreferente, string tipostampa)
        {
            string descrizione = String.Empty;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // First throws InvalidOperationException when no referenti row has this Id, so a
                // missing link raises an error instead of giving an empty string.
                Libreria.Model.anagrafica rec =DNROC.referenti.Join(DNROC.anagrafica,
                            Tref => Tref.IdReferente, Tanagr => Tanagr.Id, (Tref, Tanagr) => new { Tref, Tanagr }).Where(x => x.Tref.Id == idreferente)
                            .Select(x => x.Tanagr).First();
                // Any tipostampa other than "R", "T" or "RT" leaves descrizione as String.Empty.
                switch (tipostampa)
                {
                    case "R":
                        descrizione = rec.RagionprineVane;
                        break;
                    case "T":
                        // NumeroTelefono1 wins over NumeroCellulare. When both are empty, "T"
                        // returns an empty string.
                        if (!String.IsNullOrEmpty(rec.NumeroTelefono1))
                            descrizione = rec.NumeroTelefono1;
                        else
                            if (!String.IsNullOrEmpty(rec.NumeroCellulare))
                                descrizione = rec.NumeroCellulare;
                        break;
                    case "RT":
                        // RagionprineVane is trimmed before the separator, so trailing padding does
                        // not appear in the text.
                        descrizione = rec.RagionprineVane.Trim() + " - ";
                        // For example, RagionprineVane "Alfa  " with an empty NumeroTelefono1 and
                        // NumeroCellulare "333" gives "Alfa - 333". With no number at all, the
                        // text ends in " - ".
                        if (!String.IsNullOrEmpty(rec.NumeroTelefono1))
                            descrizione += rec.NumeroTelefono1;
                        else
                            if (!String.IsNullOrEmpty(rec.NumeroCellulare))
                                descrizione += rec.NumeroCellulare;
                        break;
                }
            }
            return descrizione;
        }
        /// <summary>
        /// Takes a referenti row id and returns the anagrafica of the contact. That anagrafica is
        /// loaded through GetAnagrafica in bridator own context.
        /// </summary>
        public static Model.Anagrafica LeggiReferente(int idreferente)
        {
            Model.Anagrafica recanagrafica = new Model.Anagrafica();
            Libreria.Model.referenti item;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // First throws when the link Id does not exist, before GetAnagrafica is reached.
                // item.IdReferente is the anagrafica Id of the contact.
                item = DNROC.referenti.First(x => x.Id == idreferente);
                recanagrafica = GetAnagrafica(item.IdReferente);
            }
            return recanagrafica;
        }
        /// <summary>
        /// Opens a context, saves through the overload below and disposes the context. The entity
        /// returned is then no longer tracked, so changes made to it later are not saved through
        /// it.
        /// </summary>
        public static Libreria.Model.anagrafica PutAnagrafica(Model.Anagrafica itemdarec)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                return PutAnagrafica(DNROC, itemdarec);
            }
        }
        /// <summary>
        /// Aggiorna un record anagrafico
        /// </summary>
        /// <param name="DNROC"></param>
        /// <param name="itemdarec"></param>
        /// <returns></returns>
        public static Libreria.Model.anagrafica PutAnagrafica(Libreria.DataContext.LibreriaDBContext DNROC, Model.Anagrafica itemdarec)
        {
            // isaltro marks the case where no row with itemdarec.Id exists, so the entity has to
            // be added instead of updated.
            bool isaltro = false;
            Libreria.Model.anagrafica anagrafica = null;
            anagrafica = DNROC.anagrafica.FirstOrDefault(x => x.Id == itemdarec.Id);
            if (anagrafica == null)
            {
                anagrafica = new Libreria.Model.anagrafica();
                isaltro = true;
                // The caller's Id is kept on the new entity, so a new record usually arrives with
                // Id 0.
                anagrafica.Id = itemdarec.Id;
            }
            // For a persona fisica with an empty RagionprineVane, the name is built as Cognome + "
            // " + Nome. For example, Cognome "B" and Nome "A" give "B A", and Cognome "B" with no
            // Nome gives "B ".
            if (Varie.PersonaFisica(itemdarec.TipoSoggetto))
            {
                // This runs before CopiaProprieta, because the derived name is written onto
                // itemdarec and reaches the entity only through the copy.
                if (String.IsNullOrEmpty(itemdarec.RagionprineVane) &&
                    (!String.IsNullOrEmpty(itemdarec.Cognome) || !String.IsNullOrEmpty(itemdarec.Nome)))
                    itemdarec.RagionprineVane = itemdarec.Cognome + " " + itemdarec.Nome;
            }
            else
            {
                // Any other subject type has Sesso cleared on the caller's own object, so the
                // cleared value is both saved and seen by the caller.
                itemdarec.Sesso = null;
            }
            GestioneDB.CopiaProprieta(itemdarec, anagrafica);
            if (isaltro)
                DNROC.anagrafica.Add(anagrafica);
            DNROC.SaveChanges();

            // Reads Id back from the entity after SaveChanges, so the caller's object holds the
            // key of the row that was saved.
            itemdarec.Id = anagrafica.Id; // ritorna

            return anagrafica;
        }

        /// <summary>
        /// Saves a contact: it creates or updates the anagrafica of the person, then the referenti
        /// link row that joins it to bridator owner.
        /// </summary>
        public static void AggiornaReferente(Model.Referenti itemdarec)
        {
            // The flow has three steps: load or create the person's anagrafica, save it when it is
            // new so it gets an Id, then write the link row that points at it.
            Libreria.Model.anagrafica anagrafica = null;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // IdReferente 0 means the person has no anagrafica row yet. Any other value must
                // match an existing row.
                if (itemdarec.IdReferente == 0)
                    anagrafica = new Libreria.Model.anagrafica();
                else
                    anagrafica = DNROC.anagrafica.FirstOrDefault(x => x.Id == itemdarec.IdReferente);
                anagrafica.Cognome = itemdarec.Cognome;
                anagrafica.Nome = itemdarec.Nome;
                anagrafica.NumeroTelefono1 = itemdarec.Telefono;
                anagrafica.NumeroCellulare = itemdarec.Cellulare;
                anagrafica.IndirizzoEmail = itemdarec.Email;
                // RagionprineVane is rebuilt from Cognome and Nome on every save, so a name typed
                // directly on the anagrafica is overwritten. For example, Cognome "B" and Nome "A"
                // give "B A".
                anagrafica.RagionprineVane = itemdarec.Cognome + " " + itemdarec.Nome;
                anagrafica.CodiceFiscale = itemdarec.CodiceFiscale;
                anagrafica.Annotazioni = itemdarec.Annotazioni;
                // Only a new contact gets the fixed TipoSoggetto code and an insert. An existing
                // one keeps its code, and its field changes are saved by the SaveChanges at the
                // end.
                if (itemdarec.IdReferente == 0)
                {
                    anagrafica.TipoSoggetto = "01";
                    DNROC.anagrafica.Add(anagrafica);
                    // This save has to come before the link is built, so that anagrafica.Id holds
                    // the new row's key when it is copied into item.IdReferente below.
                    DNROC.SaveChanges();
                }
                Libreria.Model.referenti item;
                // Id 0 means a new link row. Any other value updates the referenti row with that
                // Id.
                if (itemdarec.Id == 0)
                    item = new Libreria.Model.referenti();
                else
                    item = DNROC.referenti.FirstOrDefault(x => x.Id == itemdarec.Id);
                item.IdAnagrafica = itemdarec.IdAnagrafica;
                item.swReferenteScaricoMerce = itemdarec.swReferenteScaricoMerce;
                item.swAbilitato = itemdarec.swAbilitato;
                item.IdReferente = anagrafica.Id;
                if (itemdarec.Id == 0)
                    DNROC.referenti.Add(item);
                DNROC.SaveChanges();
            }
        }
        /// <summary>
        /// Writes only the referenti link, taking IdReferente from the caller. No anagrafica row is
        /// created or changed, so the person has to exist already.
        /// </summary>
        public static void AggiornaIdReferente(Model.Referenti itemdarec)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.referenti item;
                if (itemdarec.Id == 0)
                    item = new Libreria.Model.referenti();
                else
                    item = DNROC.referenti.FirstOrDefault(x => x.Id == itemdarec.Id);
                item.IdAnagrafica = itemdarec.IdAnagrafica;
                item.IdReferente = itemdarec.IdReferente;
                item.swReferenteScaricoMerce = itemdarec.swReferenteScaricoMerce;
                item.swAbilitato = itemdarec.swAbilitato;
                if (itemdarec.Id == 0)
                    DNROC.referenti.Add(item);
                DNROC.SaveChanges();
            }
        }
        /// <summary>
        /// Fills the link from every property that CopiaProprieta maps, then assigns the two sw
        /// flags by hand after the copy.
        /// </summary>
        public static void AggiornaReferenteId(Model.Referenti itemdarec)
        {
            Libreria.Model.referenti item;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                if (itemdarec.Id == 0)
                    item = new Libreria.Model.referenti();
                else
                    item = DNROC.referenti.FirstOrDefault(x => x.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, item);
                item.swReferenteScaricoMerce = itemdarec.swReferenteScaricoMerce;
                item.swAbilitato = itemdarec.swAbilitato;
                if (itemdarec.Id == 0)
                    DNROC.referenti.Add(item);
                DNROC.SaveChanges();
            }
        }
        /// <summary>
        /// Removes only the referenti link. The contact's anagrafica row is kept, and an Id with no
        /// match removes nothing.
        /// </summary>
        internal static void CancellaReferente(Model.Referenti itemdacanc)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.referenti recanc = DNROC.referenti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (recanc != null)
                    DNROC.referenti.Remove(recanc);
                DNROC.SaveChanges();
            }
        }
        /// <summary>
        /// Returns true when another record already uses this codice fiscale. Excluding idescluso
        /// keeps the record being edited from matching itself: editing Id 5, whose code is held
        /// only by Id 5, gives false.
        /// </summary>
        internal static bool VerificaCodiceFiscale(string codicefiscale, int idescluso)
        {
            bool esiste = false;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                if (DNROC.anagrafica.Where(l => l.CodiceFiscale == codicefiscale && l.Id != idescluso).Count() != 0)
                    esiste = true;
            }
            return esiste;
        }
        /// <summary>
        /// Returns the Id of a record with this codice fiscale, or 0 when there is none. It runs
        /// two queries, one to count and one to fetch.
        /// </summary>
        public static int TrovaCodiceFiscale(string codicefiscale)
        {
            int idesistente = 0;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // When several rows share the code, First runs with no ordering, so the database
                // decides which Id comes back.
                if (DNROC.anagrafica.Where(l => l.CodiceFiscale == codicefiscale).Count() != 0)
                    idesistente = DNROC.anagrafica.First(l => l.CodiceFiscale == codicefiscale).Id;
            }
            return idesistente;
        }
        /// <summary>
        /// Same check as VerificaCodiceFiscale, but on PartitaIva, again excluding the record with
        /// Id idescluso.
        /// </summary>
        internal static bool VerificaPartitaIva(string partitaiva, int idescluso)
        {
            bool esiste = false;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                if (DNROC.anagrafica.Where(l => l.PartitaIva == partitaiva && l.Id != idescluso).Count() != 0)
                    esiste = true;
            }
            return esiste;
        }
        /// <summary>
        /// Loads every historical record of one anagrafica and returns them sorted by
        /// DataFineValidita, earliest first. The sort runs in memory after the context is disposed.
        /// </summary>
        public static ObservableCollection<Model.Anagraficastorico> GetStorici(int idanagrafica)
        {
            ObservableCollection<Model.Anagraficastorico> l = new ObservableCollection<Model.Anagraficastorico>();
            Model.Anagraficastorico vo;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.anagraficastorico vie in DNROC.anagraficastorico.Where(x => x.IdAnagrafica == idanagrafica))
                {
                    vo = new Model.Anagraficastorico();
                    GestioneDB.CopiaProprieta(vie, vo);
                    l.Add(vo);
                }
            }
            var l2 = new ObservableCollection<Model.Anagraficastorico>(l.OrderBy(o => o.DataFineValidita));
            return l2;
        }
        /// <summary>
        /// Copies every zone row into view objects, with no filter and in the order the database
        /// returns them.
        /// </summary>
        internal static ObservableCollection<Model.Zone> GetZone()
        {
            ObservableCollection<Model.Zone> l = new ObservableCollection<Model.Zone>();
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.zone vie in DNROC.zone)
                {
                    Model.Zone vo = new Model.Zone();
                    GestioneDB.CopiaProprieta(vie, vo);
                    l.Add(vo);
                }
            }
            return l;
        }
        public static ObservableCollection<Model.Settoriattivita> GetSettoriAttivita()
        {
            // An empty Settoriattivita is added at index 0 before the rows, so with N sectors in
            // the table the list holds N+1 items.
            ObservableCollection<Model.Settoriattivita> l = new ObservableCollection<Model.Settoriattivita>();
            Model.Settoriattivita vo = new Model.Settoriattivita();
            l.Add(vo);
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.settoriattivita vie in DNROC.settoriattivita)
                {
                    vo = new Model.Settoriattivita();
                    GestioneDB.CopiaProprieta(vie, vo);
                    l.Add(vo);
                }
            }
            return l;
        }
        /// <summary>
        /// Inserts when Id is 0 and otherwise updates the row with that Id, where First throws if
        /// the row is missing. The return value is whatever GestioneDB.Salvadati reports for the
        /// save.
        /// </summary>
        internal static bool AggiornaStorico(Model.Anagraficastorico anagraficastorico)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.anagraficastorico ana = new Libreria.Model.anagraficastorico();
                if (anagraficastorico.Id != 0)
                    ana = DNROC.anagraficastorico.First(x => x.Id == anagraficastorico.Id);
                GestioneDB.CopiaProprieta(anagraficastorico, ana);
                if (anagraficastorico.Id == 0)
                    DNROC.anagraficastorico.Add(ana);
                return GestioneDB.Salvadati(DNROC);
            }
        }
        /// <summary>
        /// Starts from the current address of the record, overlays the historical one that applies
        /// on datariferimento (if any), then builds the formatted address and locality lines.
        /// </summary>
        public static Model.Anagraficacorrente CercaStoricoAnagrafica(int idanagrafica, DateTime datariferimento)
        {
            // GetAnagrafica and GetStorici each open their own context, so this method holds no
            // context of its own.
            Model.Anagrafica anagrafica = GetAnagrafica(idanagrafica);
            Model.Anagraficacorrente ana = new Model.Anagraficacorrente();
            ana.RagionprineVane = anagrafica.RagionprineVane;
            ana.TipologiaIndirizzoLegale = anagrafica.TipologiaIndirizzoLegale;
            ana.IndirizzoLegale = anagrafica.IndirizzoLegale;
            ana.NumeroCivicoLegale = anagrafica.NumeroCivicoLegale;
            ana.ComuneLegale = anagrafica.ComuneLegale;
            ana.LocalitaLegale = anagrafica.LocalitaLegale;
            ana.CapLegale = anagrafica.CapLegale;
            ana.IndirizzoDomicilio = anagrafica.IndirizzoDomicilio;
            ana.ComuneDomicilio = anagrafica.ComuneDomicilio;
            ana.CapDomicilio = anagrafica.CapDomicilio;
            ObservableCollection<Model.Anagraficastorico> domicili = GetStorici(idanagrafica);
            ana = CercaStoricoAnagrafica(anagrafica, ana, domicili, datariferimento);
            ana.Indirizzo = Varie.IndirizzoComuneCompleto(ana.TipologiaIndirizzoLegale, ana.IndirizzoLegale, ana.NumeroCivicoLegale);
            ana.Localita = Varie.DescrizioneComuneCompleta(ana.CapLegale, ana.ComuneLegale, ana.LocalitaLegale);
            return ana;
        }

        /// <summary>
        /// Changes ac in place and returns the same instance. When no historical record ends on or
        /// after datariferimento, ac keeps the values the caller put in it.
        /// </summary>
        public static Model.Anagraficacorrente CercaStoricoAnagrafica(Model.Anagrafica anagrafica, Model.Anagraficacorrente ac, ObservableCollection<Model.Anagraficastorico> domicili, DateTime datariferimento )
        {
            // Among the records with DataFineValidita on or after the reference date, the one with
            // the latest end date wins. For example, with end dates D1 < D2 both after the
            // reference date, the record ending on D2 is used.
            Model.Anagraficastorico domicilio = domicili.Where(x => x.DataFineValidita >= datariferimento).OrderByDescending(o => o.DataFineValidita).FirstOrDefault();
            if (domicilio != null)
            {
                ac.RagionprineVane = domicilio.RagionprineVane;
                ac.TipologiaIndirizzoLegale = domicilio.TipologiaIndirizzoLegale;
                ac.IndirizzoLegale = domicilio.IndirizzoLegale;
                ac.NumeroCivicoLegale = domicilio.NumeroCivicoLegale;
                ac.ComuneLegale = domicilio.ComuneLegale;
                ac.LocalitaLegale = domicilio.LocalitaLegale;
                ac.CapLegale = domicilio.CapLegale;
                ac.IndirizzoDomicilio = domicilio.IndirizzoDomicilio;
                ac.ComuneDomicilio = domicilio.ComuneDomicilio;
                ac.CapDomicilio = domicilio.CapDomicilio;
            }
            return ac;

        }

        /// <summary>
        /// A missing Id removes nothing, but Salvadati is still called and its result returned.
        /// </summary>
        internal static bool CancellaStorico(Model.Anagraficastorico anagraficastorico)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.anagraficastorico ana = DNROC.anagraficastorico.FirstOrDefault(x => x.Id == anagraficastorico.Id);
                if (ana != null )
                    DNROC.anagraficastorico.Remove(ana);
                return GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// Aggiunge un nuovo fornitore
        /// </summary>
        /// <param name="itemdarec"></param>
        public static void PutClientiFornitori(Model.ClientiFornitori itemdarec)
        {
            using (Libreria.DataContext.LibreriaDBContext vDNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // Each call inserts a new clifor row. It does not look for an existing one.
                Libreria.Model.clifor cliente = new Libreria.Model.clifor();
                GestioneDB.CopiaProprieta(itemdarec, cliente);
                // IdSettoreAttivita is assigned with an explicit cast to short?. In the default
                // unchecked context, a value outside the short range wraps instead of throwing.
                cliente.IdSettoreAttivita = (short?)itemdarec.IdSettoreAttivita;
                vDNROC.clifor.Add(cliente);
                vDNROC.SaveChanges();
                // Copies the key back after SaveChanges, so the caller's object holds the Id of
                // the inserted row.
                itemdarec.Id = cliente.Id;
            }
        }
        /// <summary>
        /// Ritorna i dati anagrafici relativi ai dati 770/2008
        /// </summary>
        /// <param name="idanagrafica"></param>
        /// <returns></returns>
        public static Model.Anagraficadati770 GetAnagrafica770(int idanagrafica)
        {
            Model.Anagraficadati770 rec = new Model.Anagraficadati770();
            Libreria.Model.anagraficadati770 item;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // With no row for this anagrafica, the method returns an empty object with default
                // values, not null.
                item = DNROC.anagraficadati770.FirstOrDefault(x => x.IdAnagrafica == idanagrafica);
                if (item != null)
                    GestioneDB.CopiaProprieta(item, rec);
            }
            return rec;
        }
        /// <summary>
        /// Inserisce o aggiorna i dati ANagrafici relativi ai dati 770/2008
        /// </summary>
        /// <param name="itemdarec"></param>
        public static void PutAnagrafica770(Model.Anagraficadati770 itemdarec)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // Each call adds a new anagraficadati770 row built from itemdarec. It does not
                // look up an existing row for the same IdAnagrafica first.
                Libreria.Model.anagraficadati770 item = new Libreria.Model.anagraficadati770();
                GestioneDB.CopiaProprieta(itemdarec, item);
                DNROC.anagraficadati770.Add(item);
                DNROC.SaveChanges();
            }
        }
        /// <summary>
        /// 
        /// Restituisce le informazioni anagrafiche di un referente
        /// </summary>
        /// <param name="idanagrafica"></param>
        /// <returns></returns>
        public static Model.Anagrafica GetAnagraficaStampa(int idanagrafica)
        {
            // Stays a default, empty object when no row matches, because the fields are set only
            // inside the read loop.
            var anagrafica = new Model.Anagrafica();
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                string query = String.Format("SELECT anagrafica.Id, anagrafica.RagionprineVane, anagrafica.Cognome, anagrafica.Nome, anagrafica.CodiceFiscale, anagrafica.PartitaIva, anagrafica.DescrizioneInterna, anagrafica.RicercaBreve, ");
                query += "anagrafica.TipoSoggetto, anagrafica.ComuneLegale, anagrafica.CapLegale, anagrafica.LocalitaLegale, ";
                query += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale,anagrafica.NumeroCivicoLegale, anagrafica.ComuneLegale, ";
                query += "anagrafica.IndirizzoDomicilio, anagrafica.ComuneDomicilio, anagrafica.CapDomicilio, ";
                query += "anagrafica.NumeroTelefono1, NumeroFax, anagrafica.NumeroCellulare, anagrafica.IndirizzoEmail, SitoInternet, anagrafica.Annotazioni, ";
                // The commune and province descriptions come from tables referenced by three-part
                // names in another database, joined on the legal commune's CodiceCatastale. Left
                // outer joins keep the record even when there is no commune match.
                query += "ZENRELOR_Files.dbo.comuni.Descrizione as descrizionecomune, ZENRELOR_Files.dbo.comuni.cap as capcomune, ZENRELOR_Files.dbo.comuni.CodiceIso2 as SiglaNazione, ";
                query += "ZENRELOR_Files.dbo.province.CodiceAuto as Provincia ";
                query += "FROM anagrafica ";
                query += "left outer join ZENRELOR_Files.dbo.comuni on zenrelor_files.dbo.comuni.CodiceCatastale = anagrafica.ComuneLegale ";
                query += "left outer join ZENRELOR_Files.dbo.province on zenrelor_files.dbo.province.Id = comuni.IdProvince ";
                query += "where anagrafica.id = @idanagrafica";
                using (DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    // The id is passed as an Int32 parameter, not written into the SQL text.
                    var pidanagrafica = new SqlParameter();
                    pidanagrafica.ParameterName = "@idanagrafica";
                    pidanagrafica.Value = idanagrafica;
                    pidanagrafica.DbType = System.Data.DbType.Int32;
                    pidanagrafica.Direction = ParameterDirection.Input;
                    cmd.Parameters.Add(pidanagrafica);
                    // The connection has to be opened explicitly, for the same reason as in
                    // GetAnagrafiche.
                    DNROC.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            anagrafica.Id = (int)dr["Id"];
                            anagrafica.RagionprineVane = (string)dr["RagionprineVane"];
                            if (!(dr["Cognome"] == DBNull.Value))
                                anagrafica.Cognome = (string)dr["Cognome"];
                            if (!(dr["Nome"] == DBNull.Value))
                                anagrafica.Nome = (string)dr["Nome"];
                            if (!(dr["CodiceFiscale"] == DBNull.Value))
                                anagrafica.CodiceFiscale = (string)dr["CodiceFiscale"];
                            if (!(dr["PartitaIva"] == DBNull.Value))
                                anagrafica.PartitaIva = (string)dr["PartitaIva"];
                            // The fallback here applies only to DBNull. An empty
                            // DescrizioneInterna is kept as it is, unlike in GetAnagrafiche.
                            if (!(dr["DescrizioneInterna"] == DBNull.Value))
                                anagrafica.DescrizioneInterna = (string)dr["DescrizioneInterna"];
                            else
                                anagrafica.DescrizioneInterna = (string)dr["RagionprineVane"];
                            if (!(dr["RicercaBreve"] == DBNull.Value))
                                anagrafica.RicercaBreve = (string)dr["RicercaBreve"];
                            if (!(dr["TipoSoggetto"] == DBNull.Value))
                                anagrafica.TipoSoggetto = (string)dr["TipoSoggetto"];
                            if (!(dr["NumeroTelefono1"] == DBNull.Value))
                                anagrafica.NumeroTelefono1 = (string)dr["NumeroTelefono1"];
                            if (!(dr["NumeroFax"] == DBNull.Value))
                                anagrafica.NumeroFax = (string)dr["NumeroFax"];
                            if (!(dr["NumeroCellulare"] == DBNull.Value))
                                anagrafica.NumeroCellulare = (string)dr["NumeroCellulare"];
                            if (!(dr["IndirizzoEmail"] == DBNull.Value))
                                anagrafica.IndirizzoEmail = (string)dr["IndirizzoEmail"];
                            if (!(dr["SitoInternet"] == DBNull.Value))
                                anagrafica.SitoInternet = (string)dr["SitoInternet"];
                            if (!(dr["Annotazioni"] == DBNull.Value))
                                anagrafica.Annotazioni = (string)dr["Annotazioni"];
                            // The address parts default to empty strings, so
                            // IndirizzoComuneCompleto receives empty text for missing columns and
                            // a null only for the type.
                            int? tipologia = null;
                            string IndirizzoLegale = string.Empty;
                            string NumeroCivicoLegale = string.Empty;
                            if (!(dr["TipologiaIndirizzoLegale"] == DBNull.Value))
                                tipologia = (int?)dr["TipologiaIndirizzoLegale"];
                            if (!(dr["IndirizzoLegale"] == DBNull.Value))
                                IndirizzoLegale = (string)dr["IndirizzoLegale"];
                            if (!(dr["NumeroCivicoLegale"] == DBNull.Value))
                                NumeroCivicoLegale = (string)dr["NumeroCivicoLegale"];
                            anagrafica.IndirizzoLegaleCompleto = Varie.IndirizzoComuneCompleto(tipologia, IndirizzoLegale, NumeroCivicoLegale);


                            // The joined commune columns are read only when the record has a
                            // ComuneLegale. The left join leaves them null otherwise.
                            if (!(dr["ComuneLegale"] == DBNull.Value))
                            {
                                anagrafica.ComuneLegale = (string)dr["ComuneLegale"];
                                if (!(dr["descrizionecomune"] == DBNull.Value))
                                    anagrafica.DescrizioneComuneLegale = (string)dr["descrizionecomune"];
                                if (!(dr["capcomune"] == DBNull.Value))
                                    anagrafica.CapComuneLegale = (int?)dr["capcomune"];
                                if (!(dr["Provincia"] == DBNull.Value))
                                    anagrafica.CodiceAutoLegale = (string)dr["Provincia"];

                            }
                            if (!(dr["CapLegale"] == DBNull.Value))
                                anagrafica.CapLegale = (string)dr["CapLegale"];
                            if (!(dr["LocalitaLegale"] == DBNull.Value))
                                anagrafica.LocalitaLegale = (string)dr["LocalitaLegale"];
                            // A non-empty nation code from the commune row replaces the province
                            // code just read, so CodiceAutoLegale ends up holding the nation code
                            // when one exists.
                            if (!(dr["SiglaNazione"] == DBNull.Value))
                            {
                                var siglanazione = (string)dr["SiglaNazione"];
                                if (!String.IsNullOrEmpty(siglanazione))
                                    anagrafica.CodiceAutoLegale = siglanazione;
                            }
                            if (!(dr["IndirizzoDomicilio"] == DBNull.Value))
                                anagrafica.IndirizzoDomicilio = (string)dr["IndirizzoDomicilio"];
                            if (!(dr["ComuneDomicilio"] == DBNull.Value))
                                anagrafica.ComuneDomicilio = (string)dr["ComuneDomicilio"];
                            if (!(dr["CapDomicilio"] == DBNull.Value))
                                anagrafica.CapDomicilio = (int?)dr["CapDomicilio"];
                            // For a persona fisica, the domicile takes the place of the legal
                            // address fields that are printed. Each one is replaced only when the
                            // domicile value exists.
                            if (Varie.PersonaFisica(anagrafica.TipoSoggetto))
                            {
                                if (!String.IsNullOrEmpty(anagrafica.IndirizzoDomicilio))
                                    anagrafica.IndirizzoLegaleCompleto = anagrafica.IndirizzoDomicilio;
                                if (!String.IsNullOrEmpty(anagrafica.ComuneDomicilio))
                                {
                                    // The commune is looked up in the in-memory
                                    // RicercaComuneProvider.ListaComuni, and First throws when the
                                    // code is not in that list.
                                    var comune = RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == anagrafica.ComuneDomicilio);
                                    anagrafica.DescrizioneComuneLegale = comune.Descrizione;
                                    // For example, CapDomicilio 123 becomes CapLegale "123". A
                                    // value that FunzioniNumeriche.IsNullOrZero accepts leaves the
                                    // CAP from the query in place.
                                    if (FunzioniNumeriche.IsNullOrZero(anagrafica.CapDomicilio) == false)
                                        anagrafica.CapLegale = anagrafica.CapDomicilio.Value.ToString().Trim();
                                    // Codes starting with "Z" skip the province lookup. For them,
                                    // CodiceAutoLegale keeps its earlier value unless the
                                    // commune's CodiceIso2 replaces it just below.
                                    if (anagrafica.ComuneDomicilio.StartsWith("Z") == false)
                                    {
                                        var provincia = RicercaComuneProvider.ListaProvince.First(x => x.Id == comune.IdProvincia);
                                        anagrafica.CodiceAutoLegale = provincia.CodiceAuto;
                                    }
                                    if (!String.IsNullOrEmpty(comune.CodiceIso2))
                                        anagrafica.CodiceAutoLegale = comune.CodiceIso2;
                                }
                            }
                            // Only the first row is used. The filter is on anagrafica.id, so any
                            // further rows are ignored.
                            break;
                        }
                    }
                }
            }
            return anagrafica;
        }

        /// <summary>
        /// Restituisce le traduzioni nella lingua
        /// </summary>
        /// <param name="codicelingua"></param>
        /// <returns></returns>
        public static string[] GetTraduzioniPreconto(string codicelingua)
        {
            // Slot i holds voice IdVoce i+1, so the array has room for voices 1 to 12. Voices with
            // no row for this language stay null.
            string[] lista = new string[12];
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only type "P" rows for the given language with a non-null IdVoce of at most 12
                // are read. For example, IdVoce 3 lands in lista[2].
                foreach (Libreria.Model.traduzioni elemento in DNROC.traduzioni.Where(x => x.Tipo == "P" && x.IdVoce != null && x.CodiceLingua == codicelingua && x.IdVoce <= 12))
                {
                    lista[elemento.IdVoce.Value - 1] = elemento.Descrizione;
                }
            }
            return lista;
        }

        /// <summary>
        /// Aggiorna le traduzioni 
        /// </summary>
        /// <param name="codicelingua"></param>
        /// <param name="traduzioni"></param>
        public static void PutTraduzioniPreconto(string codicelingua, string[] traduzioni)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // Reads traduzioni[0] to traduzioni[11], so the array has to hold at least 12
                // elements. A shorter one throws IndexOutOfRangeException partway through, before
                // anything is saved.
                for (int i = 0; i < 12; i++)
                {
                    Libreria.Model.traduzioni traduzione = DNROC.traduzioni.FirstOrDefault(x => x.Tipo == "P" && x.IdVoce != null && x.CodiceLingua == codicelingua && x.IdVoce == i + 1);
                    // Upserts each voice: a missing row is created with type "P", the voice number
                    // and the language, and then both new and existing rows get the description.
                    if (traduzione == null)
                    {
                        traduzione = new Libreria.Model.traduzioni();
                        traduzione.Tipo = "P";
                        traduzione.IdVoce = i + 1;
                        traduzione.CodiceLingua = codicelingua;
                        DNROC.traduzioni.Add(traduzione);
                    }
                    traduzione.Descrizione = traduzioni[i];
                }
                // All 12 changes are written in one SaveChanges at the end, so a failure while
                // looping saves nothing.
                DNROC.SaveChanges();
            }
        }

        public static void CancellaTraduzioniPreconto(string codicelingua)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // Removes only the type "P" rows for voices 1 to 12 of this language. Other voices
                // and other types are kept.
                for (int i = 0; i < 12; i++)
                {
                    Libreria.Model.traduzioni traduzione = DNROC.traduzioni.FirstOrDefault(x => x.Tipo == "P" && x.IdVoce != null && x.CodiceLingua == codicelingua && x.IdVoce == i + 1);
                    if (traduzione != null)
                        DNROC.traduzioni.Remove(traduzione);
                }
                DNROC.SaveChanges();
            }
        }

        /// <summary>
        /// Accorpa due elementi anagrafici
        /// </summary>
        /// <param name="idelementodaaccorpare"></param>
        /// <param name="idelementonuovo"></param>
        public static void Accorpa(int idelementodaaccorpare, int idelementonuovo)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // First throws when the record to merge does not exist. This happens before any
                // table is changed.
                Libreria.Model.anagrafica anagrafica = DNROC.anagrafica.First(x => x.Id == idelementodaaccorpare);
                // The raw commands run on the context's own connection, so they and the later
                // Remove use the same connection. The using block disposes that connection when it
                // ends.
                using (var conn = DNROC.Database.GetDbConnection())
                {
                    conn.Open();

                    using (var command = conn.CreateCommand())
                    {
                        string sql = String.Format("Update agenda set idanagrafica=@idanagraficanew WHERE idanagrafica = @idanagraficaold");
                        command.CommandText = sql;
                        // Each UPDATE moves a foreign key column from the old id to the new one,
                        // so after all of them run, none of the listed columns refers to the
                        // record about to be deleted.
                        command.Parameters.Add(new SqlParameter("@idanagraficanew", idelementonuovo));
                        command.Parameters.Add(new SqlParameter("@idanagraficaold", idelementodaaccorpare));
                        command.ExecuteNonQuery();
                        // The parameters are cleared and added again for the second statement.
                        // They then stay on the command, so every later statement reuses the same
                        // two values just by changing CommandText.
                        command.Parameters.Clear();
                        sql = String.Format("Update memorandum set idanagrafica=@idanagraficanew WHERE idanagrafica = @idanagraficaold");
                        command.CommandText = sql;
                        command.Parameters.Add(new SqlParameter("@idanagraficanew", idelementonuovo));
                        command.Parameters.Add(new SqlParameter("@idanagraficaold", idelementodaaccorpare));
                        command.ExecuteNonQuery();
                        // The 770 data of the old record is deleted, not moved. This statement
                        // uses only @idanagraficaold, while the other parameter stays bound.
                        sql = String.Format("delete FROM anagraficadati770 WHERE idanagrafica = @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update anagraficadatiannuali set idanagrafica=@idanagraficanew WHERE idanagrafica = @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update anagraficafamiliari set idanagrafica=@idanagraficanew WHERE idanagrafica = @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        // anagraficafamiliari refers to an anagrafica through two columns, and
                        // both are repointed. aziende, aziendeappalto, aziendeattivitadatiannuali,
                        // cassa, clifor, referenti and condomini are handled the same way, one
                        // column at a time.
                        sql = String.Format("Update anagraficafamiliari set IdAnagraficaFamiliare=@idanagraficanew WHERE IdAnagraficaFamiliare= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update anagraficaoneri set idanagrafica=@idanagraficanew WHERE idanagrafica = @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update anagraficaredditi set idanagrafica=@idanagraficanew WHERE idanagrafica = @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update anagraficastorico set idanagrafica=@idanagraficanew WHERE idanagrafica = @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update aziende set idanagrafica=@idanagraficanew WHERE idanagrafica = @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update aziende set DomiciliazioneAtti=@idanagraficanew WHERE DomiciliazioneAtti= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update aziendeappalto set EnteAppaltante=@idanagraficanew WHERE EnteAppaltante= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update aziendeappalto set IDCommittente=@idanagraficanew WHERE IDCommittente= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update aziendeattivitadatiannuali set IdAnagraficaObbligato=@idanagraficanew WHERE IdAnagraficaObbligato= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update aziendeattivitadatiannuali set IdAnagraficaDelegato=@idanagraficanew WHERE IdAnagraficaDelegato= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update aziendecarichprinevani set IdAnagrafica=@idanagraficanew WHERE IdAnagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update aziendesedi set IdAnagrafica=@idanagraficanew WHERE IdAnagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update caaf set IdAnagrafica=@idanagraficanew WHERE IdAnagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update cassa set IdAnagraficaIntestatario=@idanagraficanew WHERE IdAnagraficaIntestatario= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update cassa set IdAnagraficaReferente=@idanagraficanew WHERE IdAnagraficaReferente= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update clientiinterno set IdAnagrafica=@idanagraficanew WHERE IdAnagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update clifor set IdAnagrafica=@idanagraficanew WHERE IdAnagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update clifor set IdRappresentanteFiscale=@idanagraficanew WHERE IdRappresentanteFiscale= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update clifordestinazioni set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update conticorrenti set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update latestata770 set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update ldtestata770 set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update prenotazioni set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update prenotazionicomponenti set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update rapportilavoro set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update rapportilavoro730 set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update rapportilavoroprecedenti set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        // Both sides of a contact link move: links owned by the old record, and
                        // links that name it as the contact.
                        sql = String.Format("Update referenti set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update referenti set IdReferente=@idanagraficanew WHERE IdReferente= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update studio set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update studioprofessionisti set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update tecnici set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update trattative set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update vettori set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update tabellafe set idanagrafica=@idanagraficanew WHERE idanagrafica= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update condomini set IdAnagraficaProprietario=@idanagraficanew WHERE IdAnagraficaProprietario= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                        sql = String.Format("Update condomini set IdAnagraficaConduttore=@idanagraficanew WHERE IdAnagraficaConduttore= @idanagraficaold");
                        command.CommandText = sql;
                        command.ExecuteNonQuery();
                    }
                    // Each ExecuteNonQuery has already run on its own by this point. This
                    // SaveChanges writes only what the context itself is tracking.
                    DNROC.SaveChanges();
                    // The record loaded at the start is deleted. The new record is never read or
                    // changed here, so bridator own fields stay as they were.
                    DNROC.Remove(anagrafica);
                    // The delete is saved last, after every UPDATE above has moved the references
                    // away from the old id.
                    DNROC.SaveChanges();
                }
            }
        }
        /// <summary>
        /// Controlla se un indirizzo e-mail e' presente in anagrafica: la funzione ritorna la ragione sociale
        /// </summary>
        /// <param name="indirizzoemail"></param>
        /// <returns></returns>
        public static string VerificaEmail(string indirizzoemail)
        {
            // Returns the RagionprineVane of the first record with exactly this e-mail address, or
            // String.Empty when none has it.
            string ragionprinevane = string.Empty;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // The projection reads only the two columns it needs. With several matches,
                // FirstOrDefault has no ordering, so the database decides which one is returned.
                var v = DNROC.anagrafica.Where(z => z.IndirizzoEmail == indirizzoemail)
                    .Select(z => new { z.IndirizzoEmail, z.RagionprineVane }).FirstOrDefault();
                if (v != null)
                    ragionprinevane = v.RagionprineVane;
            }
            return ragionprinevane;
        }
    }
}
