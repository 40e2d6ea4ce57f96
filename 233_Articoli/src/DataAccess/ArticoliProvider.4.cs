/*
 * Reads and writes the article tables: barcodes, bill-of-materials rows, substitutes, discount
 * categories, sizes, customer/supplier links and units of measure. Every method opens its own
 * LibreriaDBContext, does its query or save, and disposes it before returning, so entities never
 * cross calls. The insert-or-update methods share one pattern: Id 0 means a new entity,
 * GestioneDB.CopiaProprieta copies the model onto the entity, GestioneDB.Salvadati saves, and the
 * key the store assigns is written back into the model. The delete methods look the row up by Id,
 * remove it if found and always save. BarCodeTaglie builds codes from producer, variant, size and
 * colour prefixes and passes each one to AggiungiBarcode, which encodes and stores it.
 */
using Articoli.Model;
using GestioneAnagrafica.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using System.Linq.Expressions;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Drawing.Imaging;
using LibreriaStampe;

namespace Articoli.DataAccess
{
    public partial class ArticoliProvider
    {
        /// <summary>
        /// True when at least one charge row refers to this article as bridator IdServizi. Callers can
        /// use this to see whether the article is in use.
        /// </summary>
        internal bool ctrAddebiti(int idarticolo)
        {
            bool testar = false;
            using (var Ldb = new LibreriaDBContext())
            {
                // FirstOrDefault stops at the first match, and the row it loads is only tested for
                // null.
                var Tmp = Ldb.addebiti.FirstOrDefault(x => x.IdServizi == idarticolo);
                if (Tmp != null) testar = true;
            }
            return testar;
        }

        /// <summary>
        /// Lists the parent articles whose bill of materials has idarticolo as a child, with the
        /// quantity of each. There is one entry per bill-of-materials row, so a parent that lists
        /// the child twice appears twice. If the article is used nowhere, the collection is empty.
        /// </summary>
        internal ObservableCollection<UtilizzoDB> UtilizzoDb(int idarticolo)
        {
            var testobc = new ObservableCollection<UtilizzoDB>();
            using (var Ldb = new LibreriaDBContext())
            {

                // The query runs when the foreach below enumerates it, which is still inside the
                // using, so it executes before the context is disposed.
                var tmpl = Ldb.articolidistintabase.Where(X => X.IdArticoloFiglio == idarticolo);

                UtilizzoDB rec;
                foreach (var item in tmpl)
                {
                    rec = new UtilizzoDB();
                    rec.IdArticolo = item.IdArticolo;
                    rec.Quantita = item.Quantita;
                    testobc.Add(rec);
                }
            }
            return testobc;
        }

        /// <summary>
        /// Insert-or-update of a barcode row of an article, with the same Id 0 rule as the other
        /// Aggiorna methods.
        /// </summary>
        internal bool AggiornaBarcode(Articolibarcode itemdarec)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                articolibarcode Ldbt = null;
                if (itemdarec.Id == 0)
                    Ldbt = new articolibarcode();
                else
                    Ldbt = Ldb.articolibarcode.FirstOrDefault((Z) => Z.Id == itemdarec.Id);

                // The values are copied before Add, so a new entity already carries them when it
                // is attached.
                GestioneDB.CopiaProprieta(itemdarec, Ldbt);

                if (itemdarec.Id == 0) Ldb.articolibarcode.Add(Ldbt);

                bool testares = GestioneDB.Salvadati(Ldb);
                // After the save the store-generated key is on Ldbt. Copying it back means the
                // next call with the same object updates that row instead of inserting another.
                itemdarec.Id = Ldbt.Id;
                return testares;
            }
        }

        /// <summary>
        /// Deletes by Id. If no row matches, nothing is removed, but the save still runs and bridator
        /// result is returned.
        /// </summary>
        internal bool CancellaBarcode(Articolibarcode itemdacanc)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                var daldb = Ldb.articolibarcode.FirstOrDefault((Z) => Z.Id == itemdacanc.Id);
                if (daldb != null)
                {
                    Ldb.articolibarcode.Remove(daldb);
                }
                bool testares = GestioneDB.Salvadati(Ldb);
                return testares;
            }
        }

        /// <summary>
        /// Counts the barcode rows with this type and value that belong to articles of the current
        /// company. For example, 2 means two such rows exist and 0 means the code is unused in this
        /// company.
        /// </summary>
        internal int ctrBarcode(string tipobarcode, string barcode)
        {
            var Articoli = new ObservableCollection<ArticoliStampa>();
            int tot = 0;
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                // Every article of the company is projected with a nested list of its matching
                // barcode rows, so most entries carry an empty list. The company filter compares
                // IdAziende, cast to int, with InfoGlobali.IdAziendaCorrente.
                var temp123 = Ldb.articoli.Where(Tarticoli => (int)Tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente)
                .Select(Tarticoli => new { Tarticoli.Id, codebar = Ldb.articolibarcode.Where(tb => tb.IdArticolo == Tarticoli.Id && tb.TipoBarCode == tipobarcode && tb.BarCode == barcode).ToList() }).ToList();

                // The two loops add up the lengths of the nested lists, one for each matching
                // barcode row.
                foreach (var item in temp123.ToList())
                {
                    foreach (var itembc in item.codebar)
                    {
                        tot++;
                    }
                }
            }
            return tot;
        }

        /// <summary>
        /// For each size entry of the article, a code is built for each member of its size grouping
        /// and each colour row matching tcIdColore, and each code is saved. numero is passed by
        /// value, so its increments stay local to this call. The call needs a producer in
        /// ListaProduttori whose Codice equals ItemCorrente.Produttore and whose prefix is set;
        /// otherwise it throws.
        /// </summary>
        internal void BarCodeTaglie(int numero, Articoli.Model.Articoli ItemCorrente, LibreriaMagazzino.Model.Dgmagazzino DGMagazzino, ObservableCollection<LibreriaMagazzino.Model.Produttori> ListaProduttori, string CreaTipoBarCode)
        {
            string Barracode = "";
            Barracode = CrePrefissoBarcode(ListaProduttori.FirstOrDefault(x => x.Codice == ItemCorrente.Produttore).PrefissoBarCodeTaglieColori.Value, DGMagazzino.BarCodeEAN13Produttore.Value);
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {

                foreach (var itempm in ItemCorrente.ListaTaglie)
                {

                    // The producer part is recomputed at the start of each size entry, so each
                    // size's code starts from it. It is zero-padded to BarCodeEAN13Produttore
                    // digits.
                    Barracode = CrePrefissoBarcode(ListaProduttori.FirstOrDefault(x => x.Codice == ItemCorrente.Produttore).PrefissoBarCodeTaglieColori.Value, DGMagazzino.BarCodeEAN13Produttore.Value);

                    Libreria.Model.tagliecoloritb dTCtb = new Libreria.Model.tagliecoloritb();

                    // This loads the table row of the entry's size grouping. When its IdVariante
                    // is set, the prefix of the row it points to is appended, padded to the
                    // variant width.
                    dTCtb = Ldb.tagliecoloritb.FirstOrDefault(x => x.Id == itempm.IdRaggruppamentoTaglie);
                    if (dTCtb.IdVariante != null)
                    {
                        Libreria.Model.tagliecoloritb datmp2 = new Libreria.Model.tagliecoloritb();
                        datmp2 = Ldb.tagliecoloritb.FirstOrDefault(x => x.Id == dTCtb.IdVariante);
                        Barracode += CrePrefissoBarcode(datmp2.PrefissoBarCodeTaglieColori.Value, DGMagazzino.BarCodeEAN13Variante.Value);
                    }
                    // GetRaggruppamenti opens its own context, separate from Ldb.
                    var ListaRaggruppamentiTaglie = GetRaggruppamenti(dTCtb.Id);
                    foreach (var raggrtaglia in ListaRaggruppamentiTaglie)
                    {
                        Barracode += CrePrefissoBarcode(raggrtaglia.PrefissoBarCodeTaglieColori.Value, DGMagazzino.BarCodeEAN13Taglia.Value);
                        var dTCColC = new ObservableCollection<Libreria.Model.tagliecoloritb>();
                        // These are the rows whose Id equals the article's tcIdColore. If there
                        // are none, this grouping member produces no barcode.
                        dTCColC = new ObservableCollection<Libreria.Model.tagliecoloritb>(Ldb.tagliecoloritb.Where(x => x.Id == ItemCorrente.tcIdColore));
                        foreach (var datac in dTCColC)
                        {
                            Barracode += CrePrefissoBarcode(datac.PrefissoBarCodeTaglieColori.Value, DGMagazzino.BarCodeEAN13Colore.Value);
                            // Worked example with one grouping member and one colour. The parts
                            // are producer 45 at width 3 ("045"), variant 7 at width 2 ("07"),
                            // size 3 at width 2 ("03") and colour 12 at width 2 ("12"), giving the
                            // 9-digit "045070312". numero goes from 5 to 6 and is formatted "000",
                            // giving "045070312006". A code that already has 12 digits gets no
                            // counter. Over 12 digits gives a negative width, and PadLeft throws
                            // ArgumentOutOfRangeException.
                            if (Barracode.Length != 12)
                            {
                                numero++;
                                string stringaformato = CreaFormatoStringa(12 - Barracode.Length, '0');
                                Barracode += numero.ToString(stringaformato);
                            }

                            // Each code is saved in its own context, so codes already saved remain
                            // if a later iteration throws.
                            AggiungiBarcode(Barracode, CreaTipoBarCode, ItemCorrente.Id);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Saves one barcode row for idarticolo in bridator own context. Only "13" and "8" select a
        /// barcode type. Any other string leaves TYPE at bridator default, the check below treats that
        /// as no type, and nothing is written.
        /// </summary>
        internal void AggiungiBarcode(string codicebarre, string CreaTipoBarCode, int idarticolo)
        {
            LibreriaBarcode lb = new LibreriaBarcode();
            // new TYPE() is the enum's zero value, which the check below reads as no type
            // selected.
            TYPE Tipobarcode = new TYPE();
            switch (CreaTipoBarCode)
            {
                case "13":
                    Tipobarcode = TYPE.EAN13;
                    break;
                case "8":
                    Tipobarcode = TYPE.EAN8;
                    break;
            }
            if (Tipobarcode != 0)
            {
                // The stored BarCode is the string Encodectr returns for the trimmed input, not
                // the input itself. TipoBarCode keeps the raw "13" or "8".
                codicebarre = lb.Encodectr(Tipobarcode, codicebarre.Trim());

                using (LibreriaDBContext Ldb = new LibreriaDBContext())
                {
                    Libreria.Model.articolibarcode tmpbarcode = new Libreria.Model.articolibarcode();
                    tmpbarcode.IdArticolo = idarticolo;
                    tmpbarcode.TipoBarCode = CreaTipoBarCode;
                    tmpbarcode.BarCode = codicebarre;
                    Ldb.articolibarcode.Add(tmpbarcode);
                    GestioneDB.Salvadati(Ldb);
                }
            }
        }

        /// <summary>
        /// Formats the prefix as an integer zero-padded to lunghezza digits: 45 with width 3 gives
        /// "045". A longer prefix is not cut, so 1234 with width 3 stays "1234".
        /// </summary>
        private string CrePrefissoBarcode(int prefissobarcode, int lunghezza)
        {
            return prefissobarcode.ToString(CreaFormatoStringa(lunghezza, '0'));
        }

        /// <summary>
        /// Pads an empty string, giving lunghezza copies of carattere: 4 and '0' give "0000". The
        /// callers use it as a custom numeric format, where each 0 is a digit placeholder.
        /// </summary>
        private string CreaFormatoStringa(int lunghezza, char carattere)
        {
            string formato = string.Empty;
            formato = formato.PadLeft(lunghezza, carattere);
            return formato;
        }

        /// <summary>
        /// A row with Id 0 is new and gets inserted. Any other Id loads the existing row and
        /// overwrites bridator properties from itemdarec. The key the store assigns is copied back into
        /// itemdarec.Id, so later calls on the same object update that row instead of inserting
        /// another.
        /// </summary>
        internal bool AggiornaDb(LibreriaMagazzino.Model.DistintaBase itemdarec)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                articolidistintabase Ldbt = null;
                if (itemdarec.Id == 0)
                    Ldbt = new articolidistintabase();
                else
                    Ldbt = Ldb.articolidistintabase.FirstOrDefault((Z) => Z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, Ldbt);

                if (itemdarec.Id == 0) Ldb.articolidistintabase.Add(Ldbt);

                bool testares = GestioneDB.Salvadati(Ldb);

                // If the saved entity still has key 0, it is removed and saved, then added and
                // saved again. testares then holds the result of that last save.
                if (Ldbt.Id == 0)
                {
                    Ldb.articolidistintabase.Remove(Ldbt);
                    GestioneDB.Salvadati(Ldb);
                    Ldb.articolidistintabase.Add(Ldbt);
                    testares = GestioneDB.Salvadati(Ldb);
                }
                itemdarec.Id = Ldbt.Id;
                return testares;
            }
        }

        /// <summary>
        /// Removes the bill-of-materials row with the same Id, if one exists, and returns the save
        /// result either way.
        /// </summary>
        internal bool CancellaDb(LibreriaMagazzino.Model.DistintaBase itemdacanc)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                var daldb = Ldb.articolidistintabase.FirstOrDefault((Z) => Z.Id == itemdacanc.Id);
                if (daldb != null) Ldb.articolidistintabase.Remove(daldb);
                bool testares = GestioneDB.Salvadati(Ldb);
                return testares;
            }
        }

        /// <summary>
        /// Insert-or-update of a substitute-article link, with the same Id 0 rule as the other
        /// Aggiorna methods. The assigned key is written back into itemdarec.
        /// </summary>
        internal bool AggiornaSostitutivo(Articoli.Model.Articolisostitutivi itemdarec)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                articolisostitutivi Ldbt = null;
                if (itemdarec.Id == 0)
                    Ldbt = new articolisostitutivi();
                else
                    Ldbt = Ldb.articolisostitutivi.FirstOrDefault((Z) => Z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, Ldbt);

                if (itemdarec.Id == 0) Ldb.articolisostitutivi.Add(Ldbt);

                bool testares = GestioneDB.Salvadati(Ldb);
                itemdarec.Id = Ldbt.Id;
                return testares;
            }
        }

        /// <summary>
        /// Insert-or-update of a discount category of the article. Id 0 inserts a new row, and the
        /// assigned key is written back to itemdarec.
        /// </summary>
        internal bool AggiornaCategoriaSconto(Articoli.Model.Articolicategoriasconti itemdarec)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                articolicategoriasconti Ldbt = null;
                if (itemdarec.Id == 0)
                    Ldbt = new articolicategoriasconti();
                else
                    Ldbt = Ldb.articolicategoriasconti.FirstOrDefault((Z) => Z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, Ldbt);

                if (itemdarec.Id == 0) Ldb.articolicategoriasconti.Add(Ldbt);

                bool testares = GestioneDB.Salvadati(Ldb);
                itemdarec.Id = Ldbt.Id;
                return testares;
            }
        }

        /// <summary>
        /// Removes the discount-category row with the same Id, if present. The save runs and its
        /// result is returned even when nothing matched.
        /// </summary>
        internal bool CancellaCategoriaSconto(Articoli.Model.Articolicategoriasconti itemdacanc)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                var daldb = Ldb.articolicategoriasconti.FirstOrDefault((Z) => Z.Id == itemdacanc.Id);
                if (daldb != null) Ldb.articolicategoriasconti.Remove(daldb);
                bool testares = GestioneDB.Salvadati(Ldb);
                return testares;
            }
        }

        /// <summary>
        /// Removes the substitute link with the same Id, if present, then saves and returns the
        /// result.
        /// </summary>
        internal bool CancellaSostitutivi(Articoli.Model.Articolisostitutivi itemdacanc)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                var daldb = Ldb.articolisostitutivi.FirstOrDefault((Z) => Z.Id == itemdacanc.Id);
                if (daldb != null) Ldb.articolisostitutivi.Remove(daldb);
                bool testares = GestioneDB.Salvadati(Ldb);
                return testares;
            }
        }

        /// <summary>
        /// Insert-or-update of a size row of the article, where Id 0 inserts. The generic arguments
        /// of CopiaProprieta are spelled out here, and the copy is the same as in the other
        /// methods.
        /// </summary>
        internal bool AggiornaTaglie(Articoli.Model.Articolitaglie itemdarec)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                articolitaglie Ldbt = null;
                if (itemdarec.Id == 0)
                    Ldbt = new articolitaglie();
                else
                    Ldbt = Ldb.articolitaglie.FirstOrDefault((Z) => Z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta<Articoli.Model.Articolitaglie, articolitaglie>(itemdarec, Ldbt);

                if (itemdarec.Id == 0) Ldb.articolitaglie.Add(Ldbt);

                bool testares = GestioneDB.Salvadati(Ldb);
                itemdarec.Id = Ldbt.Id;
                return testares;
            }
        }

        /// <summary>
        /// Removes the size row with the same Id, if present, then saves and returns the result.
        /// </summary>
        internal bool CancellaTaglie(Articoli.Model.Articolitaglie itemdacanc)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                var daldb = Ldb.articolitaglie.FirstOrDefault((Z) => Z.Id == itemdacanc.Id);
                if (daldb != null) Ldb.articolitaglie.Remove(daldb);
                bool testares = GestioneDB.Salvadati(Ldb);
                return testares;
            }
        }

        /// <summary>
        /// The members of the size grouping Id, each with the code, description and barcode prefix
        /// of its own table entry.
        /// </summary>
        internal ObservableCollection<TaglieColoriRaggruppamenti> GetRaggruppamenti(int Id)
        {
            var dacarica = new ObservableCollection<TaglieColoriRaggruppamenti>();
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                // This is an inner join, so a member whose CodiceTaglieColoriTb matches no
                // tagliecoloritb Id is left out. ToList runs the query before the context is
                // disposed.
                foreach (var riga in Ldb.tagliecoloriraggruppamenti.Where(x => x.IdTaglieColoriTb == Id).Join(Ldb.tagliecoloritb, r => r.CodiceTaglieColoriTb, t => t.Id, (r, t) => new { r, t }).ToList())
                    dacarica.Add(new TaglieColoriRaggruppamenti { Id = riga.r.Id, IdTaglieColoriTb = riga.r.IdTaglieColoriTb, CodiceTaglieColoriTb = riga.r.CodiceTaglieColoriTb, Codice = riga.t.Codice, Descrizione = riga.t.Descrizione, PrefissoBarCodeTaglieColori = riga.t.PrefissoBarCodeTaglieColori });
            }
            return dacarica;
        }

        /// <summary>
        /// Insert-or-update of an article's customer/supplier link, with the Id 0 rule and key
        /// write-back of the other Aggiorna methods.
        /// </summary>
        internal bool AggiornaClifor(Articoli.Model.Articoliclifor itemdarec)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                articoliclifor Ldbt = null;
                if (itemdarec.Id == 0)
                    Ldbt = new articoliclifor();
                else
                    Ldbt = Ldb.articoliclifor.FirstOrDefault((Z) => Z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, Ldbt);

                if (itemdarec.Id == 0) Ldb.articoliclifor.Add(Ldbt);
                bool testares = GestioneDB.Salvadati(Ldb);

                // When the key is still 0, the entity is removed, saved, added and saved again
                // through SaveChanges directly. testares is not updated, so the first save's
                // result is the one returned.
                if (Ldbt.Id == 0)
                {
                    Ldb.articoliclifor.Remove(Ldbt);
                    Ldb.SaveChanges();
                    Ldb.articoliclifor.Add(Ldbt);
                    Ldb.SaveChanges();
                }

                itemdarec.Id = Ldbt.Id;
                return testares;
            }
        }

        internal bool CancellaClifor(Articoli.Model.Articoliclifor itemdacanc)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                var daldb = Ldb.articoliclifor.FirstOrDefault((Z) => Z.Id == itemdacanc.Id);
                if (daldb != null) Ldb.articoliclifor.Remove(daldb);
                bool testares = GestioneDB.Salvadati(Ldb);
                return testares;
            }
        }

        /// <summary>
        /// Insert-or-update of a unit-of-measure row of the article, with the same Id 0 rule and
        /// key write-back.
        /// </summary>
        internal bool AggiornaUm(Articoli.Model.Articoliunitamisure itemdarec)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                articoliunitamisure Ldbt = null;
                if (itemdarec.Id == 0)
                    Ldbt = new articoliunitamisure();
                else
                    Ldbt = Ldb.articoliunitamisure.FirstOrDefault((Z) => Z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, Ldbt);

                if (itemdarec.Id == 0) Ldb.articoliunitamisure.Add(Ldbt);
                bool testares = GestioneDB.Salvadati(Ldb);
                // The same remove-and-add retry as in AggiornaClifor. The returned value stays
                // that of the first save.
                if (Ldbt.Id == 0)
                {
                    Ldb.articoliunitamisure.Remove(Ldbt);
                    Ldb.SaveChanges();
                    Ldb.articoliunitamisure.Add(Ldbt);
                    Ldb.SaveChanges();
                }
                itemdarec.Id = Ldbt.Id;
                return testares;
            }
        }

        /// <summary>
        /// Removes the unit-of-measure row with the same Id, if present, then saves and returns the
        /// result.
        /// </summary>
        internal bool CancellaUm(Articoli.Model.Articoliunitamisure itemdacanc)
        {
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                var daldb = Ldb.articoliunitamisure.FirstOrDefault((Z) => Z.Id == itemdacanc.Id);
                if (daldb != null) Ldb.articoliunitamisure.Remove(daldb);
                bool testares = GestioneDB.Salvadati(Ldb);
                return testares;
            }
        }

        /// <summary>
        /// Loads every strutturericettive row, with no company filter, and copies each into a new
        /// model object. The returned objects are detached from the disposed context.
        /// </summary>
        public ObservableCollection<StruttureRicettive> CaricaStruttureRicettive()
        {
            var dacarica = new ObservableCollection<StruttureRicettive>();
            using (LibreriaDBContext Ldb = new LibreriaDBContext())
            {
                foreach (var strut in Ldb.strutturericettive)
                {
                    var tmpd = new StruttureRicettive();
                    GestioneDB.CopiaProprieta(strut, tmpd);
                    dacarica.Add(tmpd);
                }
            }
            return dacarica;
        }
    }
}
