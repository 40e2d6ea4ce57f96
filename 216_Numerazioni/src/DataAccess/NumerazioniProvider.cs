/*
 * Loads, saves and deletes rows of the numerazioni table, each identified by a composite string
 * key. The key holds four digits of Azienda, four of Attivita, four of Anno and eight of
 * CodiceNum, then a free alphanumeric tail. Read methods split that key into model fields and
 * write methods rebuild it from them, so both sides depend on the same offsets 0, 4, 8, 12 and 20.
 * The constructor loads the numbering types once, and GetNumerazioni looks up each row's type in
 * that list. Usage rows are stored under the type code with a trailing U and are handled by the
 * Utilizzo methods.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using GestioneAnagrafica.Model;
using Numerazioni.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Numerazioni.DataAccess
{
    public class NumerazioniProvider
    {
        /// <summary>
        /// Types visible to the current user module. The constructor fills this list once, and
        /// every GetTipinumerazioni call returns this same instance.
        /// </summary>
        ObservableCollection<Tipinumerazioni> listaTipinumerazioni = new ObservableCollection<Tipinumerazioni>();
        /// <summary>
        /// GetNumerazioni and CaricaUtilizzi both clear and refill this list. A collection returned
        /// by GetNumerazioni therefore changes when either method runs again, while CaricaUtilizzi
        /// returns a sorted copy instead.
        /// </summary>
        ObservableCollection<Model.Numerazioni> listaNumerazioni = new ObservableCollection<Model.Numerazioni>();
        public NumerazioniProvider()
        {
            listaTipinumerazioni.Clear();
            // Types are read through LibreriaFilesContext, while every numbering row below is read
            // through LibreriaDBContext.
            using (var db = new LibreriaFilesContext())
            {
                foreach (Libreria.Model.tipinumerazioni tipinumera in db.tipinumerazioni)
                {
                    // A type is listed when one of bridator three module slots matches the user's
                    // module, or when all three are null, meaning no module restriction.
                    if (InfoGlobali.ModuloUtente == tipinumera.ModuloAttivo01 || InfoGlobali.ModuloUtente == tipinumera.ModuloAttivo02 ||
                        InfoGlobali.ModuloUtente == tipinumera.ModuloAttivo03 ||
                        (tipinumera.ModuloAttivo01 == null && tipinumera.ModuloAttivo02 == null && tipinumera.ModuloAttivo03 == null))
                    {
                        Tipinumerazioni tipinumerazioni = new Tipinumerazioni();
                        GestioneDB.CopiaProprieta(tipinumera, tipinumerazioni);
                        listaTipinumerazioni.Add(tipinumerazioni);
                    }
                }
            }
        }
        public ObservableCollection<Tipinumerazioni> GetTipinumerazioni()
        {
            return listaTipinumerazioni;
        }
        public ObservableCollection<Model.Numerazioni> GetNumerazioni(Tipinumerazioni filtro)
        {
            listaNumerazioni.Clear();
            using (var db = new LibreriaDBContext())
            {
                // Only rows whose Tipo equals the chosen type's Codice are read.
                foreach (numerazioni item in db.numerazioni.Where(x => x.Tipo == filtro.Codice))
                {
                    // CASSA rows whose numeric code (key characters 12 to 19) parses to 9 are kept
                    // only when LivelloVisibilita is 9. For example, "00000009" at that position
                    // hides the row at any other level, while rows of other types always pass.
                    if (item.Tipo != "CASSA" || InfoGlobali.LivelloVisibilita == 9 || (item.Tipo == "CASSA" && int.Parse(item.Chiave.Substring(12, 8)) != 9))
                    {
                        Model.Numerazioni numerazioni = new Model.Numerazioni();
                        GestioneDB.CopiaProprieta(item, numerazioni);
                        // Example: key "00010002002400000057A" gives Azienda 1, Attivita 2, Anno
                        // 24, CodiceNum 57 and CodiceAlf "A". A key shorter than 20 characters
                        // makes Substring throw.
                        numerazioni.Azienda = short.Parse(item.Chiave.Substring(0, 4));
                        numerazioni.Attivita = short.Parse(item.Chiave.Substring(4, 4));
                        numerazioni.Anno = short.Parse(item.Chiave.Substring(8, 4));
                        numerazioni.CodiceNum = int.Parse(item.Chiave.Substring(12, 8));
                        numerazioni.CodiceAlf = item.Chiave.Substring(20);
                        // Replaces the stored type code with the matching loaded type object.
                        // First throws when the row's type is not among those loaded by the
                        // constructor.
                        numerazioni.Tipo = listaTipinumerazioni.First(x => x.Codice == item.Tipo);
                        listaNumerazioni.Add(numerazioni);
                    }
                }
                return listaNumerazioni;
            }
        }
        /// <summary>
        /// Saves one row. With nuovo a fresh entity is built and added, otherwise the row with the
        /// same Id is updated. The result is whatever Salvadati returns for the save.
        /// </summary>
        public bool Aggiorna(Model.Numerazioni itemdarec, bool nuovo)
        {
            using (var db = new LibreriaDBContext())
            {

                numerazioni tabrec = null;
                if (nuovo)
                {
                    tabrec = new numerazioni();
                }
                else
                    tabrec = db.numerazioni.FirstOrDefault(z => z.Id == itemdarec.Id);
                // Rebuilds the key from bridator parts before copying, so the stored key always matches
                // the fields. A negative value or one longer than the width would break the fixed
                // positions.
                itemdarec.Chiave = itemdarec.Azienda.ToString("0000") + itemdarec.Attivita.ToString("0000") +
                                                            itemdarec.Anno.ToString("0000") + itemdarec.CodiceNum.ToString("00000000") + itemdarec.CodiceAlf;
                GestioneDB.CopiaProprieta(itemdarec, tabrec);
                // Set after the property copy because the model holds a Tipinumerazioni object,
                // whereas the table stores only its Codice.
                tabrec.Tipo = itemdarec.Tipo.Codice;
                if (nuovo) db.numerazioni.Add(tabrec);
                return GestioneDB.Salvadati(db);
            }
        }
        public bool Cancella(Model.Numerazioni itemdacanc)
        {
            using (var db = new LibreriaDBContext())
            {
                numerazioni recdacanc = db.numerazioni.FirstOrDefault(z => z.Id == itemdacanc.Id);
                // A missing Id is not treated as an error: nothing is removed and Salvadati still
                // runs with no pending change.
                if (recdacanc != null)
                {
                    db.Remove(recdacanc);
                }
                return GestioneDB.Salvadati(db);
            }
        }
        /// <summary>
        /// Returns a new collection on each call, holding the activities whose IdAziende equals the
        /// company's Id.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(Aziende azienda)
        {
            ObservableCollection<Aziendeattivita> listaAziendeattivita = new ObservableCollection<Aziendeattivita>();

            listaAziendeattivita.Clear();
            using (var db = new LibreriaDBContext())
            {
                foreach (aziendeattivita itematt in db.aziendeattivita.Where(x => x.IdAziende == azienda.Id))
                {
                    Aziendeattivita aziendeAttivita = new Aziendeattivita();
                    GestioneDB.CopiaProprieta(itematt, aziendeAttivita);
                    listaAziendeattivita.Add(aziendeAttivita);
                }
                return listaAziendeattivita;
            }
        }

        internal ObservableCollection<Model.Numerazioni> CaricaUtilizzi(string chiave, string tipo, string codice)
        {
            // The type code gets a trailing U, so "DOCMAG" searches for "DOCMAGU". Only keys
            // beginning with chiave are read, so a prefix such as company, activity and year
            // narrows the search.
            tipo = tipo + "U";
            listaNumerazioni.Clear();
            using (var db = new LibreriaDBContext())
            {
                foreach (numerazioni item in db.numerazioni.Where(x => x.Tipo == tipo && x.Chiave.StartsWith(chiave)))
                {
                    // For DOCMAGU the trimmed alphanumeric tail must also equal the trimmed
                    // codice. Other types are not filtered further.
                    if (tipo != "DOCMAGU" || (tipo == "DOCMAGU" && item.Chiave.Substring(20).Trim() == codice.Trim()))
                    {
                        Model.Numerazioni numerazioni = new Model.Numerazioni();
                        GestioneDB.CopiaProprieta(item, numerazioni);
                        numerazioni.Azienda = short.Parse(item.Chiave.Substring(0, 4));
                        numerazioni.Attivita = short.Parse(item.Chiave.Substring(4, 4));
                        numerazioni.Anno = short.Parse(item.Chiave.Substring(8, 4));
                        numerazioni.CodiceNum = int.Parse(item.Chiave.Substring(12, 8));
                        numerazioni.CodiceAlf = item.Chiave.Substring(20);
                        // For C59U the first three characters of CodiceAlf are read as a day of
                        // the year, so "032" with Anno 24 gives the 32nd day of year 24. The tail
                        // must start with three digits or Convert throws.
                        if (tipo == "C59U") numerazioni.Giorno = new DateTime(Convert.ToInt32(numerazioni.Anno), 1, 1).AddDays(Convert.ToInt32(numerazioni.CodiceAlf.Substring(0, 3)) - 1); //creo una data casuale solo per ordinarle ma mi serve solo il codice alfanumerico
                        // For DOCMAGU, CodiceNum takes that role: CodiceNum 1 is the first day of
                        // Anno and 40 is the fortieth.
                        if (tipo == "DOCMAGU") numerazioni.Giorno = new DateTime(Convert.ToInt32(numerazioni.Anno), 1, 1).AddDays(Convert.ToInt32(numerazioni.CodiceNum - 1));
                        listaNumerazioni.Add(numerazioni);
                    }
                }
            }
            // Sorts by the computed Giorno into a new collection, leaving the shared list in read
            // order.
            var lista = new ObservableCollection<Model.Numerazioni>(listaNumerazioni.OrderBy(x => x.Giorno));
            return lista;
        }

        /// <summary>
        /// Inserts or updates a usage row by Id, rebuilding the key the same way as Aggiorna.
        /// SaveChanges is called directly, so a failure surfaces as an exception rather than a
        /// false result.
        /// </summary>
        internal void AggiornaUtilizzo(Model.Numerazioni itemdarec)
        {
            using (var db = new LibreriaDBContext())
            {
                numerazioni tabrec = db.numerazioni.FirstOrDefault(x => x.Id == itemdarec.Id);
                if (tabrec == null) tabrec = new numerazioni();
                itemdarec.Chiave = itemdarec.Azienda.ToString("0000") + itemdarec.Attivita.ToString("0000") +
                                                            itemdarec.Anno.ToString("0000") + itemdarec.CodiceNum.ToString("00000000") + itemdarec.CodiceAlf;
                GestioneDB.CopiaProprieta(itemdarec, tabrec);
                tabrec.Tipo = itemdarec.Tipo.Codice;
                if (tabrec.Id == 0) db.numerazioni.Add(tabrec);
                db.SaveChanges();
                // Copies the database Id back to the model, so a later call updates this row
                // instead of adding another.
                itemdarec.Id = tabrec.Id;
            }
        }



        internal void CancellaUtilizzo(Model.Numerazioni itemdacanc)
        {
            using (var db = new LibreriaDBContext())
            {
                // First throws when no row has this Id, so the caller must pass a row that still
                // exists.
                numerazioni recdacanc = db.numerazioni.First(x => x.Id == itemdacanc.Id);
                db.numerazioni.Remove(recdacanc);
                db.SaveChanges();
            }
        }

        /// <summary>
        /// Turns DOCMAG rows that belong to CO documents into usage rows. The first pass only
        /// collects matching Ids, and the second retypes each row and makes sure its counter still
        /// exists.
        /// </summary>
        internal void UtilizzoCorrispettivi()
        {
            ObservableCollection<Model.Numerazioni> lista = new ObservableCollection<Model.Numerazioni>();
            //prima reperisco la lista
            using (var db = new LibreriaDBContext())
            {
                // Only Id and Chiave are loaded. ToList brings them into memory, so the nested
                // loop compares strings without querying again for each document.
                var tabellatv = db.numerazioni.Where(tnumera => tnumera.Tipo == "DOCMAG").Select(tnumera => new { tnumera.Id, tnumera.Chiave }).ToList();
                foreach (documentimagazzino itemdoc in db.documentimagazzino.Where(x => x.TipoDocumento == "CO"))
                {
                    foreach (var itemtv in tabellatv)
                    {
                        // A row matches when its trimmed key tail equals the trimmed document
                        // Codice. One Id can be collected more than once if several CO documents
                        // share a code.
                        if (itemtv.Chiave.Substring(20).Trim() == itemdoc.Codice.Trim())
                        {
                            Model.Numerazioni model = new Model.Numerazioni();
                            model.Id = itemtv.Id;
                            lista.Add(model);
                        }
                    }
                }
            }
            //poi aggiorno le numerazioni dei documenti
            using (var db = new LibreriaDBContext())
            {
                foreach (var numerazione in lista)
                {
                    numerazioni item = db.numerazioni.First(y => y.Id == numerazione.Id);
                    item.Tipo = "DOCMAGU";
                    db.SaveChanges();
                    // The counter key keeps company, activity, year and tail but zeroes the
                    // numeric part. For example, "00010002002400000057A" becomes
                    // "00010002002400000000A".
                    string chiave = item.Chiave.Substring(0, 12) + "00000000" + item.Chiave.Substring(20);
                    numerazioni nume = db.numerazioni.FirstOrDefault(x => x.Tipo == "DOCMAG" && x.Chiave == chiave);
                    // A missing counter is created with Valore 0 and saved at once, so a later row
                    // with the same key finds it instead of adding it again.
                    if (nume == null)
                    {
                        nume = new numerazioni();
                        nume.Tipo = "DOCMAG";
                        nume.Chiave = chiave;
                        nume.Valore = 0;
                        db.numerazioni.Add(nume);
                        db.SaveChanges();
                    }
                }
            }
        }
    }
}
