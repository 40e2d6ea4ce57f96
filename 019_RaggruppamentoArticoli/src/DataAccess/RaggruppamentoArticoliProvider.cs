using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using RaggruppamentoArticoli.Model;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows;
using System.Windows.Media;

namespace RaggruppamentoArticoli.DataAccess
{
    /// <summary>
    /// Reads and writes the groupings (raggruppamentoarticoli) and their lines
    /// (raggruppamentoarticolidettaglio), and the lists the screen picks from.
    /// </summary>
    public class RaggruppamentoArticoliProvider
    {
        ObservableCollection<Tabelle> ListaColori = new ObservableCollection<Tabelle>();

        public RaggruppamentoArticoliProvider()
        {
            // The blank entry at index 0 lets a grouping have no colour.
            foreach (PropertyInfo prop in typeof(Brushes).GetProperties())
                ListaColori.Add(new Tabelle() { Descrizione = prop.Name });
            ListaColori.Insert(0, new Tabelle());
        }

        public ObservableCollection<Tabelle> GetCaricaColoriZENRELOR()
        {
            return ListaColori;
        }

        /// <summary>
        /// The current company's articles, with the producer's and the unit's code.
        /// </summary>
        public ObservableCollection<ListaArticoli> GetListaArticoli()
        {
            using (LibreriaDBContext con = new LibreriaDBContext())
            {
                var query = from Tarticoli in con.articoli
                            where Tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente
                            orderby Tarticoli.Descrizione
                            select new ListaArticoli
                            {
                                Id = Tarticoli.Id,
                                Codice = Tarticoli.Codice,
                                IdProduttore = Tarticoli.IdProduttore,
                                Descrizione = Tarticoli.Descrizione,
                                Produttore = Tarticoli.produttori.Codice,
                                IdGruppoMerce = Tarticoli.IdGruppoMerce,
                                CodiceIva = Tarticoli.CodiceIva,
                                TipoArticolo = Tarticoli.TipoArticolo,
                                htlTipoServizio = Tarticoli.htlTipoServizio,
                                UnitaMisura = Tarticoli.unitamisure.Codice
                            };
                return new ObservableCollection<ListaArticoli>(query.ToList());
            }
        }

        /// <summary>
        /// The barcodes of the current company's articles, one entry for each barcode.
        /// </summary>
        public ObservableCollection<ListaBarcode> GetBarcode()
        {
            using (LibreriaDBContext con = new LibreriaDBContext())
            {
                var query = from Tbarcode in con.articolibarcode
                            where Tbarcode.articoli.IdAziende == InfoGlobali.IdAziendaCorrente
                            select new ListaBarcode { IdArticolo = Tbarcode.IdArticolo, CodiceBarCode = Tbarcode.BarCode };
                return new ObservableCollection<ListaBarcode>(query.ToList());
            }
        }

        /// <summary>
        /// Every grouping, its stored colour name matched against the colour list; its lines are
        /// read when it is opened (LeggiDettagli).
        /// </summary>
        public ObservableCollection<Raggruppamentoarticoli> GetRaggruppamenti()
        {
            ObservableCollection<Raggruppamentoarticoli> datisalvare = new ObservableCollection<Raggruppamentoarticoli>();
            using (LibreriaDBContext con = new LibreriaDBContext())
            {
                foreach (Libreria.Model.raggruppamentoarticoli item in con.raggruppamentoarticoli.OrderBy(x => x.Descrizione))
                {
                    Raggruppamentoarticoli itemsalvare = new Raggruppamentoarticoli();
                    GestioneDB.CopiaProprieta(item, itemsalvare);
                    itemsalvare.Colore = ListaColori.FirstOrDefault(x => x.Descrizione == item.Colore);
                    itemsalvare.ListaDettaglio = new ObservableCollection<Raggruppamentoarticolidettaglio>();
                    datisalvare.Add(itemsalvare);
                }
            }
            return datisalvare;
        }

        /// <summary>
        /// Saves the grouping, new when its Id is 0; a new one takes the Id the database gives it,
        /// so that its lines can be added.
        /// </summary>
        public bool Aggiorna(Raggruppamentoarticoli itemdarec)
        {
            using (LibreriaDBContext con = new LibreriaDBContext())
            {
                Libreria.Model.raggruppamentoarticoli item = itemdarec.Id == 0 ? new Libreria.Model.raggruppamentoarticoli() : con.raggruppamentoarticoli.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (item == null) return false;
                GestioneDB.CopiaProprieta(itemdarec, item);
                item.Colore = itemdarec.Colore?.Descrizione;
                item.Immagine = itemdarec.Immagine = CorreggiImmagine(itemdarec.Immagine);
                if (itemdarec.Id == 0) con.raggruppamentoarticoli.Add(item);
                if (!GestioneDB.Salvadati(con)) return false;
                itemdarec.Id = item.Id;
                return true;
            }
        }

        /// <summary>
        /// Deletes the grouping with its lines.
        /// </summary>
        public bool Cancella(Raggruppamentoarticoli itemdacanc)
        {
            using (LibreriaDBContext con = new LibreriaDBContext())
            {
                con.raggruppamentoarticolidettaglio.RemoveRange(con.raggruppamentoarticolidettaglio.Where(x => x.IdRaggruppamento == itemdacanc.Id));
                Libreria.Model.raggruppamentoarticoli item = con.raggruppamentoarticoli.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (item != null) con.raggruppamentoarticoli.Remove(item);
                return GestioneDB.Salvadati(con);
            }
        }

        /// <summary>
        /// The lines of one grouping: an article line shows the producer's code, the article's code
        /// and description, a category line the category's description.
        /// </summary>
        public ObservableCollection<Raggruppamentoarticolidettaglio> LeggiDettagli(int idraggruppamento)
        {
            using (LibreriaDBContext con = new LibreriaDBContext())
            {
                var query = from Tdettaglio in con.raggruppamentoarticolidettaglio
                            where Tdettaglio.IdRaggruppamento == idraggruppamento
                            select new Raggruppamentoarticolidettaglio
                            {
                                Id = Tdettaglio.Id,
                                IdRaggruppamento = Tdettaglio.IdRaggruppamento,
                                tipoDettaglio = Tdettaglio.tipoDettaglio,
                                IdArticolo = Tdettaglio.IdArticolo,
                                IdGruppoMerceologico = Tdettaglio.IdGruppoMerceologico,
                                Produttore = Tdettaglio.articoli.produttori.Codice,
                                Articolo = Tdettaglio.articoli.Codice,
                                Descrizione = Tdettaglio.tipoDettaglio == "G" ? Tdettaglio.gruppimerce.Descrizione : Tdettaglio.articoli.Descrizione
                            };
                return new ObservableCollection<Raggruppamentoarticolidettaglio>(query.ToList());
            }
        }

        /// <summary>
        /// Saves a line, new when its Id is 0; a line keeps only the id of its own type.
        /// </summary>
        public bool AggiornaDettaglio(Raggruppamentoarticolidettaglio itemdarec)
        {
            using (LibreriaDBContext con = new LibreriaDBContext())
            {
                Libreria.Model.raggruppamentoarticolidettaglio item = itemdarec.Id == 0 ? new Libreria.Model.raggruppamentoarticolidettaglio() : con.raggruppamentoarticolidettaglio.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (item == null) return false;
                GestioneDB.CopiaProprieta(itemdarec, item);
                if (item.tipoDettaglio == "A") item.IdGruppoMerceologico = null;
                if (item.tipoDettaglio == "G") item.IdArticolo = null;
                if (itemdarec.Id == 0) con.raggruppamentoarticolidettaglio.Add(item);
                return GestioneDB.Salvadati(con);
            }
        }

        public bool CancellaDettaglio(Raggruppamentoarticolidettaglio itemdacanc)
        {
            using (LibreriaDBContext con = new LibreriaDBContext())
            {
                Libreria.Model.raggruppamentoarticolidettaglio item = con.raggruppamentoarticolidettaglio.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (item != null) con.raggruppamentoarticolidettaglio.Remove(item);
                return GestioneDB.Salvadati(con);
            }
        }

        /// <summary>
        /// A file chosen on this machine is copied into the shared "immagini" folder, which the
        /// screen reads names from, and only its name is stored; a name already stored stays.
        /// </summary>
        private string CorreggiImmagine(string immagineorigine)
        {
            if (string.IsNullOrEmpty(immagineorigine) || !File.Exists(immagineorigine)) return immagineorigine;
            string nomefile = Path.GetFileName(immagineorigine);
            string destinazione = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\immagini\" + nomefile;
            if (string.Equals(Path.GetFullPath(immagineorigine), Path.GetFullPath(destinazione), System.StringComparison.OrdinalIgnoreCase)) return nomefile;
            if (File.Exists(destinazione) && MessageBox.Show("Il file esiste! Vuoi sostituirlo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return nomefile;
            File.Copy(immagineorigine, destinazione, true);
            return nomefile;
        }
    }
}
