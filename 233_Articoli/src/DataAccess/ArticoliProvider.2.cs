/*
 * Loads the lookup lists that the article screens use: barcodes, VAT codes, commission categories,
 * intra nomenclature and CPA codes, activity sectors, installed printers, sales price lists and
 * brush colour names. Most methods open a short-lived EF Core context, copy rows into model
 * objects and return a new ObservableCollection. Aggiorna saves one article: it resolves the
 * nomenclature code from the files context, copies the model onto the entity, turns zero category
 * ids into null and moves the image through CorreggiImmagine. Cancella and CambioCodiceIVA change
 * rows and then commit through GestioneDB.Salvadati. ListaColori is shared state:
 * GetCaricaColoriZENRELOR fills it and Aggiorna looks colours up in it.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;


using Articoli.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.Model;

using Microsoft.EntityFrameworkCore;
using Libreria.Model;
using System.Windows.Media;
using System.Reflection;
using LibreriaContabilita;
using Microsoft.Data.SqlClient;
using Microsoft.Win32;
using System.Drawing.Printing;
using Listinovendita = Articoli.Model.Listinovendita;

namespace Articoli.DataAccess
{
    public partial class ArticoliProvider
    {
        /// <summary>
        /// Returns the barcodes of the current company's articles. The join with articoli is there
        /// only so the filter can reach the article's IdAziende. Id holds the barcode row's key and
        /// IdArticolo holds the article's key. No ordering is applied.
        /// </summary>
        internal ObservableCollection<ListaBarcode> GetBarcode()
        {
            var articolibarcode = new ObservableCollection<ListaBarcode>();
            using (var dbcontext = new LibreriaDBContext())
            {
                // ToList runs the whole join and projection once, before the loop copies each row
                // into a ListaBarcode.
                var ListaArticoli = dbcontext.articolibarcode.Join(dbcontext.articoli, Tarticoli => Tarticoli.IdArticolo, articolo => articolo.Id, (Tarticoli, articolo) => new { Tarticoli, articolo }).Where(x => x.articolo.IdAziende == InfoGlobali.IdAziendaCorrente).Select(x => new { idarticolibarcode = x.Tarticoli.Id, Id = x.Tarticoli.IdArticolo, Codice = x.Tarticoli.BarCode, IdArticoliUnitaMisure = x.Tarticoli.IdArticoliUnitaMisure, TipoBarCode = x.Tarticoli.TipoBarCode }).ToList();
                foreach (var articolo in ListaArticoli)
                {
                    ListaBarcode elemento = new ListaBarcode();
                    elemento.Id = articolo.idarticolibarcode;
                    elemento.IdArticolo = articolo.Id;
                    elemento.CodiceBarCode = articolo.Codice;
                    elemento.TipoBarCode = articolo.TipoBarCode;
                    elemento.IdArticoliUnitaMisure = articolo.IdArticoliUnitaMisure;
                    articolibarcode.Add(elemento);
                }
            }
            return articolibarcode;
        }
        /// <summary>
        /// Adds one entry for each public static property of System.Windows.Media.Brushes, using
        /// the property name as the description. The entries are appended to the existing
        /// ListaColori, which is not cleared first, and that same collection is returned rather
        /// than a copy.
        /// </summary>
        public ObservableCollection<Tabelle> GetCaricaColoriZENRELOR()
        {
            foreach (PropertyInfo prop in typeof(Brushes).GetProperties())
                ListaColori.Add(new Tabelle() { Descrizione = prop.Name });

            return ListaColori;
        }


        /// <summary>
        /// Reads every VAT code with no company filter and returns them sorted by description. The
        /// Tabelle created before the loop is replaced on every iteration.
        /// </summary>
        internal ObservableCollection<Tabelle> GetCodiciIva()
        {
            var codiciiva = new ObservableCollection<Tabelle>();
            IQueryable<codiciiva> LeggiCodiciIva;
            Tabelle CodiceIva = new Tabelle();
            using (var dbcontext = new LibreriaDBContext())
            {
                LeggiCodiciIva = from Tcodiva in dbcontext.codiciiva select Tcodiva;

                foreach (var CodIVA in LeggiCodiciIva)
                {
                    CodiceIva = new Tabelle();
                    CodiceIva.Codice = CodIVA.Codice;
                    CodiceIva.Descrizione = CodIVA.Descrizione;
                    codiciiva.Add(CodiceIva);
                }
            }
            // OrderBy produces a new sequence, so the sorted result is wrapped in a fresh
            // collection instead of reordering codiciiva in place.
            var codiciivaOrder = new ObservableCollection<Tabelle>(codiciiva.OrderBy(o => o.Descrizione));
            return codiciivaOrder;
        }


        /// <summary>
        /// Copies each commission category onto a model object through GestioneDB.CopiaProprieta.
        /// The query has no company filter.
        /// </summary>
        public ObservableCollection<CategoriaProvvigioni> GetCategoriaProvvigioni()
        {
            var categorieprovvigioni = new ObservableCollection<CategoriaProvvigioni>();
            CategoriaProvvigioni categoriaProvvigioni = new CategoriaProvvigioni();
            // An empty category is added first as the "no category" choice. Bridator null description
            // sorts before every other description in the ordering below, so it stays at the top.
            categorieprovvigioni.Add(categoriaProvvigioni);
            IQueryable<categoriaprovvigioni> listacategoriaProv;
            using (var dbcontext = new LibreriaDBContext())
            {
                listacategoriaProv = from Tcp in dbcontext.categoriaprovvigioni select Tcp;
                foreach (var categoriaProv in listacategoriaProv)
                {
                    categoriaProvvigioni = new CategoriaProvvigioni();
                    GestioneDB.CopiaProprieta(categoriaProv, categoriaProvvigioni);
                    categorieprovvigioni.Add(categoriaProvvigioni);
                }

            }

            var categorieprovvigioniOrder = new ObservableCollection<CategoriaProvvigioni>(categorieprovvigioni.OrderBy(o => o.Descrizione));
            return categorieprovvigioniOrder;
        }


        /// <summary>
        /// Reads the intra nomenclature from LibreriaFilesContext, not the company database. The
        /// rows are materialised with ToList before copying, and the result is sorted by Id.
        /// </summary>
        public ObservableCollection<Nomenclaturaintra> GetNomenclatura()
        {
            var nomenclature = new ObservableCollection<Nomenclaturaintra>();

            nomenclature.Clear();
            Nomenclaturaintra CodiceNomenclatura = new Nomenclaturaintra();
            using (var dbcontext = new LibreriaFilesContext())
            {
                var LeggiIntraDB = dbcontext.nomenclaturaintra.Select(nomenclatura => new
                {
                    intra = nomenclatura
                }).ToList();
                foreach (var T in LeggiIntraDB)
                {
                    CodiceNomenclatura = new Nomenclaturaintra();
                    GestioneDB.CopiaProprieta(T.intra, CodiceNomenclatura);
                    nomenclature.Add(CodiceNomenclatura);

                }
            }
            var nomenclatureord = new ObservableCollection<Nomenclaturaintra>(nomenclature.OrderBy(o => o.Id));
            return nomenclatureord;
        }



        /// <summary>
        /// Follows the same pattern as GetNomenclatura for the cpa2008 table in the files context,
        /// also sorted by Id.
        /// </summary>
        public ObservableCollection<Cpa2008> GetCpa2008()
        {
            var CPA = new ObservableCollection<Cpa2008>();


            CPA.Clear();
            Cpa2008 CPAT = new Cpa2008();
            IQueryable<cpa2008> LeggiCPADB;
            using (var dbcontext = new LibreriaFilesContext())
            {
                LeggiCPADB = from Tcpa2008 in dbcontext.cpa2008 select Tcpa2008;
                foreach (var TCPA in LeggiCPADB)
                {
                    CPAT = new Cpa2008();
                    GestioneDB.CopiaProprieta(TCPA, CPAT);
                    CPA.Add(CPAT);
                }
            }
            var cpaord = new ObservableCollection<Cpa2008>(CPA.OrderBy(o => o.Id));
            return cpaord;
        }

        /// <summary>
        /// Returns the activity sectors in the order the database gives them, with no company
        /// filter. The entity's Id is cast to int to fit Tabelle.
        /// </summary>
        internal ObservableCollection<Tabelle> LeggiSettoriAttivita()
        {
            var settori = new ObservableCollection<Tabelle>();
            using (var dbcontext = new LibreriaDBContext())
            {
                foreach (var settore in dbcontext.settoriattivita)
                {
                    Tabelle settori_t = new Tabelle();
                    settori_t.Id = (int)settore.Id;
                    settori_t.Codice = settore.Codice;
                    settori_t.Descrizione = settore.Descrizione;
                    settori.Add(settori_t);
                }
            }
            return settori;
        }
        /// <summary>
        /// Lists the names of the printers installed on this machine, sorted alphabetically. If no
        /// printers are installed, the collection is empty.
        /// </summary>
        internal ObservableCollection<string> GetStampantiCollegate()
        {
            var stampanti = new ObservableCollection<string>();
            for (int i = 0; i < PrinterSettings.InstalledPrinters.Count; i++)
            {
                stampanti.Add(PrinterSettings.InstalledPrinters[i]);
            }
            return new ObservableCollection<string>(stampanti.OrderBy(x => (x)));
        }

        /// <summary>
        /// Returns only the current company's sales price lists, copying just Id, Codice and
        /// Descrizione, in database order.
        /// </summary>
        internal ObservableCollection<Listinovendita> GetListiniVendita()
        {
            var listini = new ObservableCollection<Listinovendita>();
            listini.Clear();

            Listinovendita listino;
            using (var dbcontext = new LibreriaDBContext())
            {
                foreach (var listinodb in dbcontext.listinovendita.Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente))
                {
                    listino = new Listinovendita();
                    listino.Id = listinodb.Id;
                    listino.Codice = listinodb.Codice;
                    listino.Descrizione = listinodb.Descrizione;
                    listini.Add(listino);
                }
            }

            return listini;
        }

        /// <summary>
        /// Saves one article and returns whether the save succeeded. On success it writes the
        /// database key back into itemdarec.Id.
        /// </summary>
        public bool Aggiorna(Articoli.Model.Articoli itemdarec)
        {
            // IntraNomenclatura is recomputed on every save, so an article whose IdNomenclatura is
            // null or zero ends up with no nomenclature code.
            itemdarec.IntraNomenclatura = null;
            if (!FunzioniNumeriche.IsNullOrZero(itemdarec.IdNomenclatura))
            {
                using (var dbcontext = new LibreriaFilesContext())
                {
                    // First throws InvalidOperationException if no nomenclature row has this id.
                    itemdarec.IntraNomenclatura = dbcontext.nomenclaturaintra.First(x => x.Id == itemdarec.IdNomenclatura).CodiceNomenclatura;
                }
            }
            using (var dbcontext = new LibreriaDBContext())
            {
                Libreria.Model.articoli? articolo = null;
                // An Id of 0 marks a new article. Any other Id loads the tracked entity, so the
                // changes are saved as an update.
                if (itemdarec.Id == 0)
                    articolo = new Libreria.Model.articoli();
                else
                    articolo = dbcontext.articoli.FirstOrDefault(z => z.Id == itemdarec.Id);
                // CopiaProprieta copies the model's properties onto the entity. The lines after it
                // then overwrite the values that must differ from the model: the company, the
                // stored image name and the category keys.
                GestioneDB.CopiaProprieta(itemdarec, articolo);
                articolo.IdAziende = (short)InfoGlobali.IdAziendaCorrente;
                articolo.Immagine = CorreggiImmagine(itemdarec.Immagine);
                // A category id of 0 means "no category" and is stored as null, so no foreign key
                // is set. For example, 0 is stored as null and 5 is stored as 5.
                articolo.IdCategoriaScontoVendita = (itemdarec.IdCategoriaScontoVendita==0)?null: itemdarec.IdCategoriaScontoVendita;
                articolo.IdCategoriaScontoAcquisti = (itemdarec.IdCategoriaScontoAcquisti == 0 )? null : itemdarec.IdCategoriaScontoAcquisti;
                articolo.IdCategoriaProvvigionale = (itemdarec.IdCategoriaProvvigionale == 0) ? null : itemdarec.IdCategoriaProvvigionale;
                // The colour is saved as bridator description as found in ListaColori. If ListaColori
                // has not been filled, or holds no entry with that name, FirstOrDefault returns
                // null and this line throws.
                if (itemdarec.Colore != null)
                    articolo.Colore = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.Colore.Descrizione).Descrizione;
                // Only a new entity needs Add. A loaded one is already tracked by the context.
                if (itemdarec.Id == 0)
                    dbcontext.articoli.Add(articolo);
                var salvato = GestioneDB.Salvadati(dbcontext);
                if (salvato)
                {
                    // If the key is still 0 after a successful save, the entity is removed and
                    // then added again, with each step saved at once, so that a key is assigned
                    // before it is copied back.
                    if (articolo.Id == 0)
                    {
                        dbcontext.articoli.Remove(articolo);
                        dbcontext.SaveChanges();
                        dbcontext.articoli.Add(articolo);
                        dbcontext.SaveChanges();
                    }
                    // With the key copied back, a later call with the same model updates that row
                    // instead of inserting a second one.
                    itemdarec.Id = articolo.Id;
                }
                return salvato;
            }
        }

        /// <summary>
        /// Marks the article's rows in eight related tables for deletion, then the article itself.
        /// A single Salvadati call commits them all together. If no article has this Id, Salvadati
        /// is still called with nothing pending.
        /// </summary>
        public bool Cancella(Articoli.Model.Articoli itemdacanc)
        {
            using (var dbcontext = new LibreriaDBContext())
            {
                var cancitem = dbcontext.articoli.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem!=null)
                {
                    foreach (var item in dbcontext.articolibarcode.Where(x=>x.IdArticolo==cancitem.Id)) 
                    {
                        dbcontext.articolibarcode.Remove(item);
                    }
                    foreach (var item in dbcontext.articolidistintabase.Where(x => x.IdArticolo == cancitem.Id))
                    {
                        dbcontext.articolidistintabase.Remove(item);
                    }
                    foreach (var item in dbcontext.articolisostitutivi.Where(x => x.IdArticolo == cancitem.Id))
                    {
                        dbcontext.articolisostitutivi.Remove(item);
                    }
                    foreach (var item in dbcontext.articolitaglie.Where(x => x.IdArticolo == cancitem.Id))
                    {
                        dbcontext.articolitaglie.Remove(item);
                    }
                    foreach (var item in dbcontext.articoliclifor.Where(x => x.IdArticolo == cancitem.Id))
                    {
                        dbcontext.articoliclifor.Remove(item);
                    }
                    foreach (var item in dbcontext.articoliunitamisure.Where(x => x.IdArticolo  == cancitem.Id))
                    {
                        dbcontext.articoliunitamisure.Remove(item);
                    }
                    // servizireparti rows are matched through IdServizio, not IdArticolo, using
                    // the article's Id.
                    foreach (var item in dbcontext.servizireparti.Where(x => x.IdServizio == cancitem.Id))
                    {
                        dbcontext.servizireparti.Remove(item);
                    }
                    foreach (var item in dbcontext.articoliricambiconsumabili.Where(x => x.IdArticolo == cancitem.Id))
                    {
                        dbcontext.articoliricambiconsumabili.Remove(item);
                    }
                    dbcontext.articoli.Remove(cancitem);
                }
                return GestioneDB.Salvadati(dbcontext);
            }
        }

        /// <summary>
        /// Copies a local image into \\server\share\articoli\allegati and returns only bridator file
        /// name, which is what the item stores. A path that does not exist locally is returned
        /// unchanged, since it is taken to be a name already stored. Empty input gives an empty
        /// string.
        /// </summary>
        private string CorreggiImmagine(string immagineorigine)
        {
            // The target folder is built from InfoGlobali's server and share names. It is created
            // on every call, even when the input is empty.
            var cNamepath = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\articoli\allegati";
            if (!Directory.Exists(cNamepath))
                Directory.CreateDirectory(cNamepath);

            string namefile = string.Empty;
            if (!string.IsNullOrEmpty(immagineorigine))
            {
                if (System.IO.File.Exists(immagineorigine))
                {
                    FileInfo fileInfo = new FileInfo(immagineorigine);
                    namefile = fileInfo.Name;
                    var file = cNamepath + @"\" + fileInfo.Name;
                    // If a file with the same name is already in the folder, the user is asked.
                    // Answering No sets the target to the source itself, so the copy is skipped
                    // but the name is still returned.
                    if (System.IO.File.Exists(file))
                        if (MessageBox.Show("Il file esiste! Vuoi sostituirlo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.Yes) == MessageBoxResult.No)
                            file = immagineorigine;
                    if (immagineorigine != file)
                    {
                        try
                        {
                            // The last argument is true, so an existing target is overwritten once
                            // the user has accepted replacing it.
                            File.Copy(immagineorigine, file, true);
                        }
                        catch (IOException errore)
                        {
                            // The error message is not shown when the source path contains
                            // "allegati" in any letter case, for example a file that already sits
                            // in an allegati folder.
                            if (!immagineorigine.ToUpper().Contains("ALLEGATI"))
                                MessageBox.Show(errore.Message);
                        }
                    }
                }
                else
                    namefile = immagineorigine;
            }
            return namefile;
        }

        /// <summary>
        /// Replaces the old VAT code with the new one on every article of the current company that
        /// uses it, and saves all changes in one Salvadati call. If no article matches, nothing is
        /// changed.
        /// </summary>
        internal void CambioCodiceIVA(string VecchioCodiceIva, string NuovoCodiceIva)
        {
            using (var dbcontext = new LibreriaDBContext())
            {
                foreach (var item in dbcontext.articoli.Where(x=> x.IdAziende == InfoGlobali.IdAziendaCorrente && x.CodiceIva == VecchioCodiceIva))
                {
                    item.CodiceIva = NuovoCodiceIva;
                }
                GestioneDB.Salvadati(dbcontext);
            }
        }
    }
}
