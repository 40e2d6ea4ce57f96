/*
 * Data-access methods for front-office acquisition. They read a cash document through its deposit
 * link, export and re-import accounting and warehouse lists as XML files, and add amounts to daily
 * receipt totals and their per-account split. They also update cash and charge rows, count guests
 * for a booking component, check a ledger balance for a fiscal year, and insert a tax row for a
 * holiday bonus. Each database method opens and disposes its own LibreriaDBContext, so no state
 * carries over between calls, and most saves go through Libreria.GestioneDB.Salvadati. Each Import
 * method reads back the file layout that its Export partner writes.
 */
using Libreria.Model;
using Libreria.DataContext;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using AcquisizioneFrontOffice.Model;
using System.Data.Common;
using System.Data;
using System.IO;
using System.Xml.Serialization;
using System.Xml;

namespace AcquisizioneFrontOffice.DataAccess
{
    public partial class AcquisizioneFrontOfficeProvider
    {

        /// <summary>
        /// Joins the deposit row to its cash document on IdCassa and copies the document's header
        /// into a new CassaAcconto, so Id holds the cash document's id, not the deposit's. When no
        /// row matches, the caller gets a default-valued object, never null.
        /// </summary>
        internal CassaAcconto LeggiCassaID(int? idcassaacconto)
        {
            CassaAcconto itemdarec = new CassaAcconto();
            using (LibreriaDBContext DN = new LibreriaDBContext())
            {
                var query = from Tacconto in DN.cassaacconti
                            join cassa in DN.cassa on Tacconto.IdCassa equals cassa.Id
                            where Tacconto.Id == idcassaacconto
                            select new
                            {
                                cassa.Id,
                                cassa.TipoDocumento,
                                cassa.DataDocumento,
                                cassa.NumeroDocumento,
                                cassa.Sezionale,
                                cassa.NumeroCassa,
                                cassa.NumeroFiscale,
                                cassa.IdStrutturaRicettiva
                            };
                // Only the first row returned is copied; the break stops any further rows from
                // overwriting it.
                foreach (var cursor in query)
                {
                    itemdarec.Id = cursor.Id;
                    itemdarec.TipoDocumento = cursor.TipoDocumento;
                    itemdarec.DataDocumento = cursor.DataDocumento;
                    itemdarec.NumeroDocumento = cursor.NumeroDocumento;
                    itemdarec.Sezionale = cursor.Sezionale;
                    itemdarec.NumeroCassa = cursor.NumeroCassa;
                    itemdarec.NumeroFiscale = cursor.NumeroFiscale;
                    itemdarec.IdStrutturaRicettiva = cursor.IdStrutturaRicettiva;
                    break;
                }
            }
            return itemdarec;
        }
        /// <summary>
        /// Writes the accounting export list to the given XML file, creating bridator folder first when
        /// the path names one.
        /// </summary>
        public void EsportaContabilitaFileXml(ObservableCollection<CassaEsporta> itemdarec, string nomefilexml)
        {
            // For a bare file name, GetDirectoryName gives an empty result, so no folder is
            // created and the file is written relative to the current directory.
            string dir = System.IO.Path.GetDirectoryName(nomefilexml);
            if (!string.IsNullOrEmpty(dir))
                if (!System.IO.Directory.Exists(dir))
                    System.IO.Directory.CreateDirectory(dir);
            FileContabxml fileexport = new FileContabxml();
            // The items are copied into a new collection, so the wrapper that gets serialized does
            // not hold the caller's collection.
            fileexport.Lista = new ObservableCollection<CassaEsporta>(itemdarec);
            XmlSerializer xmlSer = new XmlSerializer(fileexport.GetType());
            // StreamWriter replaces any existing file at this path.
            StreamWriter writer = new StreamWriter(nomefilexml);
            xmlSer.Serialize(writer, fileexport);
            writer.Close();
        }
        /// <summary>
        /// Reads back a file written by EsportaContabilitaFileXml and returns its list. If the file
        /// is missing, it returns an empty collection instead of throwing.
        /// </summary>
        public ObservableCollection<CassaEsporta> ImportContabilitaFileXml(string nomefilexml)
        {
            ObservableCollection<CassaEsporta> itemdarec = new ObservableCollection<CassaEsporta>();
            FileContabxml filexml = new FileContabxml();
            filexml.Lista = new ObservableCollection<CassaEsporta>();
            if (!System.IO.File.Exists(nomefilexml))
                return itemdarec;
            XmlSerializer xmlSer = new XmlSerializer(typeof(FileContabxml));
            FileStream fsm = new FileStream(nomefilexml, FileMode.Open);
            // With DTD processing prohibited, a file that contains a DTD makes deserialization
            // throw. A null resolver means no external resources are fetched.
            XmlReader xmlr = new XmlTextReader(fsm) { DtdProcessing = DtdProcessing.Prohibit, XmlResolver = null };
            filexml = (FileContabxml)xmlSer.Deserialize(xmlr);
            fsm.Close();
            itemdarec = filexml.Lista;
            return itemdarec;
        }

        /// <summary>
        /// Keeps one running total per activity, section, date and VAT code, creating the row at
        /// zero the first time that key is seen.
        /// </summary>
        internal void AggiornaCorrispettivi(int idattivita, int sezionale, DateTime datadocumento, string codiceiva, decimal imponibile, decimal? imposta)
        {
            using (LibreriaDBContext DN = new LibreriaDBContext())
            {
                // The date is matched exactly, so two values for the same day with different time
                // parts land in separate rows.
                var itemdarec = DN.corrispettivi.Where(x => x.IdAttivita == idattivita && x.Sezionale == sezionale && x.DataCorrispettivi == datadocumento && x.CodiceIva == codiceiva).FirstOrDefault();
                if (itemdarec == null)
                {
                    itemdarec = new corrispettivi();
                    itemdarec.IdAttivita = idattivita;
                    itemdarec.Sezionale = sezionale;
                    itemdarec.DataCorrispettivi = datadocumento;
                    itemdarec.CodiceIva = codiceiva;
                    itemdarec.ImportoCorrispettivo = 0;
                }
                // A null tax counts through ToDecimal, so a row with no tax adds just bridator taxable
                // amount; taxable 100 with tax 22 adds 122 to the day's total.
                itemdarec.ImportoCorrispettivo += (imponibile + Libreria.FunzioniNumeriche.ToDecimal(imposta));
                // An Id of 0 marks a row created above that has not yet been stored.
                if (itemdarec.Id == 0)
                    DN.corrispettivi.Add(itemdarec);
                Libreria.GestioneDB.Salvadati(DN);
                // If the first save still leaves the new row without an Id, the row is detached,
                // the context saved, and the row added and saved again.
                if (itemdarec.Id == 0) //aggiungo perche se no non mi inserisce il record
                {
                    DN.Remove(itemdarec);
                    DN.SaveChanges();
                    DN.corrispettivi.Add(itemdarec);
                    DN.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Adds an amount to the per-account breakdown of daily receipts. The key is activity,
        /// section, date, row type, account card, VAT code, cost centre, contract and site, and the
        /// row is created at zero when missing.
        /// </summary>
        internal void AggiornaCorrispettiviConti(int idattivita, int sezionale, DateTime datadocumento, string tiporigo, int idscheda, string codiceiva, int? idcentrocosto, int? idappalto, int? idcantiere, decimal importo)
        {
            using (LibreriaDBContext DN = new LibreriaDBContext())
            {
                // For row type "I" the VAT code is cleared, so amounts with different VAT codes
                // merge into one row for the other key values.
                if (tiporigo == "I")
                    codiceiva = null;
                // Each nullable key accepts a row whose column is null when the argument is null,
                // and otherwise needs the column to equal the argument.
                var itemdarec = DN.corrispettiviconti.Where(x => x.IdAttivita == idattivita && x.Sezionale == sezionale && x.DataCorrispettivi == datadocumento && x.TipoRigo == tiporigo && x.IdSchedaContabile == idscheda &&
                (codiceiva == null && x.CodiceIva == null || x.CodiceIva == codiceiva) &&
                (idcentrocosto == null && x.IdCentroCosto == null || x.IdCentroCosto == idcentrocosto) &&
                (idappalto == null && x.IdAppaltoCommessa == null || x.IdAppaltoCommessa == idappalto) &&
                (idcantiere == null && x.IdCantiere == null || x.IdCantiere == idcantiere)).FirstOrDefault();
                if (itemdarec == null)
                {
                    itemdarec = new corrispettiviconti();
                    itemdarec.IdAttivita = idattivita;
                    itemdarec.Sezionale = sezionale;
                    itemdarec.DataCorrispettivi = datadocumento;
                    itemdarec.TipoRigo = tiporigo;
                    itemdarec.IdSchedaContabile = idscheda;
                    itemdarec.CodiceIva = codiceiva;
                    // On a new row, a null or zero id leaves that column unset.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(idcentrocosto))
                        itemdarec.IdCentroCosto = idcentrocosto;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(idappalto))
                        itemdarec.IdAppaltoCommessa = idappalto;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(idcantiere))
                        itemdarec.IdCantiere = idcantiere;
                    itemdarec.Importo = 0;
                }
                // The amount is added as given, so a negative importo lowers the stored total.
                itemdarec.Importo += importo;
                if (itemdarec.Id == 0)
                    DN.corrispettiviconti.Add(itemdarec);
                Libreria.GestioneDB.Salvadati(DN);
            }
        }

        /// <summary>
        /// Only DataAcquisizione is copied onto the stored cash row; the other fields of the
        /// argument are ignored. The row with that Id must exist.
        /// </summary>
        internal void AggiornaCassa(Cassa itemdarec)
        {
            using (LibreriaDBContext DN = new LibreriaDBContext())
            {
                var cas = DN.cassa.Where(z => z.Id == itemdarec.Id).FirstOrDefault();
                cas.DataAcquisizione = itemdarec.DataAcquisizione;
                bool iserror = Libreria.GestioneDB.Salvadati(DN);
            }
        }

        /// <summary>
        /// Returns the guest count for a booking component, or 0 when any link in the chain is
        /// missing.
        /// </summary>
        internal int LeggiOspiti(int idcomponente, int? idprenotazioniaddebiti)
        {
            int ospiti = 0;
            using (LibreriaDBContext DN = new LibreriaDBContext())
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(idprenotazioniaddebiti))
                {
                    // A charge of type "P" counts as exactly one guest, whatever the booking says;
                    // this needs the charge id to exist, since bridator row is read without a null
                    // check.
                    var pa = DN.prenotazioniaddebiti.OrderByDescending(x => x.Id).Where(z => z.Id == idprenotazioniaddebiti).FirstOrDefault();
                    if (pa.TipoAddebito == "P")
                    {
                        return 1;
                    }
                }
                // From the component, it takes the resource link with the highest Id, then that
                // resource row's NumeroOspiti.
                var componenterisorsa = DN.prenotazionicomponentirisorse.OrderByDescending(x => x.Id).Where(z => z.IdPrenotazioniComponenti == idcomponente).FirstOrDefault();
                if (componenterisorsa != null)
                {
                    var disponibilita = DN.prenotazionirisorse.OrderByDescending(x => x.Id).Where(z => z.Id == componenterisorsa.IdPrenotazioniRisorse).FirstOrDefault();
                    if (disponibilita != null)
                        ospiti = disponibilita.NumeroOspiti;
                }
            }

            return ospiti;
        }

        /// <summary>
        /// Each charge row for the cash document is copied into a new Addebiti through
        /// CopiaProprieta, so the objects returned stay usable after the context is disposed. When
        /// there are no charges, the collection is empty.
        /// </summary>
        internal ObservableCollection<Addebiti> LeggiAddebiti(int idcassa)
        {
            ObservableCollection<Addebiti> lista = new ObservableCollection<Addebiti>();
            Addebiti itemdarec = new Addebiti();
            using (LibreriaDBContext DN = new LibreriaDBContext())
            {
                var query = from Taddebito in DN.addebiti
                            where Taddebito.IdCassa == idcassa
                            select Taddebito;
                foreach (var cursor in query)
                {
                    itemdarec = new Addebiti();
                    Libreria.GestioneDB.CopiaProprieta(cursor, itemdarec);
                    lista.Add(itemdarec);
                }
            }
            return lista;
        }

        /// <summary>
        /// Sums debit minus credit for the fixed account card in the query over the given fiscal
        /// year, and returns false only when that balance is negative. For example, debit 500 and
        /// credit 700 give -200, so the result is false, while a zero or positive balance gives
        /// true.
        /// </summary>
        internal bool ECCassa(int esercizio)
        {
            bool eca = true;
            decimal? saldo = 0;
            using (var DNROC = new LibreriaDBContext())
            {
                var strsql = "select sum(ImportoDare) - sum(ImportoAvere) as saldo from primanotaconti ";
                strsql += "inner join primanota on primanota.Id = primanotaconti.IdPrimaNota ";
                strsql += "where primanota.Esercizio = @esercizio and primanotaconti.IdSchedaSchedaContabile = 233 ";
                using (DbCommand comando = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    comando.CommandText = strsql;
                    comando.Parameters.Add(Libreria.Varie.ImpostaParametro("@esercizio", esercizio, DbType.Int32));
                    // The command runs on the context's raw connection, so that connection must be
                    // opened explicitly before ExecuteReader.
                    DNROC.Database.OpenConnection();
                    using (DbDataReader dr = comando.ExecuteReader())
                    {
                        if (dr.HasRows)
                        {
                            dr.Read();
                            // SUM over no matching rows yields NULL, which leaves saldo at 0, so a
                            // year with no postings returns true.
                            if (dr["saldo"] != DBNull.Value)
                                saldo = (decimal?)dr["saldo"];
                        }
                    }
                }
            }
            if (saldo < 0)
                eca = false;
            return eca;
        }

        /// <summary>
        /// Same flow as EsportaContabilitaFileXml, with a FileMagazzxml wrapper around the
        /// warehouse charge list.
        /// </summary>
        public void EsportMagazzinoFileXml(ObservableCollection<AddebitiEsporta> itemdarec, string nomefilexml)
        {
            string dir = System.IO.Path.GetDirectoryName(nomefilexml);
            if (!string.IsNullOrEmpty(dir))
                if (!System.IO.Directory.Exists(dir))
                    System.IO.Directory.CreateDirectory(dir);
            FileMagazzxml fileexport = new FileMagazzxml();
            fileexport.Lista = new ObservableCollection<AddebitiEsporta>(itemdarec);
            XmlSerializer xmlSer = new XmlSerializer(fileexport.GetType());
            StreamWriter writer = new StreamWriter(nomefilexml);
            xmlSer.Serialize(writer, fileexport);
            writer.Close();
        }
        /// <summary>
        /// Reads back a file written by EsportMagazzinoFileXml. A missing file gives an empty
        /// collection, and a file that contains a DTD makes deserialization throw.
        /// </summary>
        public ObservableCollection<AddebitiEsporta> ImportMagazzinoFileXml(string nomefilexml)
        {
            ObservableCollection<AddebitiEsporta> itemdarec = new ObservableCollection<AddebitiEsporta>();
            FileMagazzxml filexml = new FileMagazzxml();
            filexml.Lista = new ObservableCollection<AddebitiEsporta>();
            if (!System.IO.File.Exists(nomefilexml))
                return itemdarec;
            XmlSerializer xmlSer = new XmlSerializer(typeof(FileMagazzxml));
            FileStream fsm = new FileStream(nomefilexml, FileMode.Open);
            XmlReader xmlr = new XmlTextReader(fsm) { DtdProcessing = DtdProcessing.Prohibit, XmlResolver = null };
            filexml = (FileMagazzxml)xmlSer.Deserialize(xmlr);
            fsm.Close();
            itemdarec = filexml.Lista;
            return itemdarec;
        }

        /// <summary>
        /// An Id of 0 inserts a new charge row. Any other Id loads the stored row, which must
        /// exist, and overwrites its properties from the argument.
        /// </summary>
        internal void AggiornaAddebiti(Addebiti itemdarec)
        {
            using (LibreriaDBContext DN = new LibreriaDBContext())
            {
                addebiti addeb = null;
                if (itemdarec.Id == 0)
                    addeb = new addebiti();
                else
                    addeb = DN.addebiti.Where(z => z.Id == itemdarec.Id).FirstOrDefault();
                Libreria.GestioneDB.CopiaProprieta(itemdarec, addeb);
                if (itemdarec.Id == 0)
                    DN.addebiti.Add(addeb);
                bool iserror = Libreria.GestioneDB.Salvadati(DN);
            }
        }

        /// <summary>
        /// Each call inserts a new tributi row without looking for an existing one, so calling it
        /// twice for the same company and month stores two rows.
        /// </summary>
        internal void BonusVancanza(int idazienda, int mese, decimal? importoBonus)
        {
            using (LibreriaDBContext DN = new LibreriaDBContext())
            {
                tributi tributopresenze = null;
                tributopresenze = new tributi();
                // The unchecked cast to short keeps only the low 16 bits, so a company id above
                // 32767 is stored as a different value.
                tributopresenze.IdAzienda = (short)idazienda;
                tributopresenze.Anno = 2020; //per il bonus fisso 2020 non serve prendere l'esercizio
                tributopresenze.Mese = mese;
                tributopresenze.Tipo = "E";
                tributopresenze.Codice = "6915";
                tributopresenze.PeriodoDa = "2020";
                // A null importoBonus makes this cast throw InvalidOperationException before
                // anything is added or saved.
                tributopresenze.Importo = (decimal)importoBonus;
                tributopresenze.TipoImporto = "C";
                tributopresenze.Provenienza = "C";
                DN.tributi.Add(tributopresenze);
                Libreria.GestioneDB.Salvadati(DN);
            }
        }
    }
}
