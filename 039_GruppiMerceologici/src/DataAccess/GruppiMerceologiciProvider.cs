/*
 * Reads, saves, deletes and merges merchandise groups (gruppimerce rows) through
 * LibreriaDBContext, copying values between entities and models with GestioneDB.CopiaProprieta.
 * The ListaColori field is shared state. It holds colour names taken from the WPF Brushes
 * properties, and both GetGruppiMerceologici and Aggiorna look colours up in it, so
 * GetCaricaColoriZENRELOR has to run first on the same instance. Each database method opens its
 * own context and disposes it before returning. Saving also copies a chosen image into a shared
 * server folder. Accorpa moves references in related tables to another group with direct SQL
 * before removing the merged group.
 */
using GruppiMerceologici.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;
using System.Reflection;
using System.Windows;
using System.Windows.Media;

namespace GruppiMerceologici.DataAccess {
    public class GruppiMerceologiciProvider {
        /// <summary>
        /// Colour choices shared by the loading and saving methods; entries are matched by
        /// Descrizione, and only the name is ever written to the database.
        /// </summary>
        ObservableCollection<Tabelle> ListaColori = new ObservableCollection<Tabelle>();
        public GruppiMerceologiciProvider() {
        }


        /// <summary>
        /// Adds one entry per Brushes property name and nothing clears the list first, then puts an
        /// empty Tabelle at index 0 as the blank choice; the caller gets this same collection
        /// instance, not a copy.
        /// </summary>
        public ObservableCollection<Tabelle> GetCaricaColoriZENRELOR() {
            foreach (PropertyInfo prop in typeof(Brushes).GetProperties())
                ListaColori.Add(new Tabelle() { Descrizione = prop.Name });

            ListaColori.Insert(0, new Tabelle());

            return ListaColori;

        }


        public ObservableCollection<Model.GruppiMerceologici> GetGruppiMerceologici() {
            ObservableCollection<Model.GruppiMerceologici> datisalvare = new ObservableCollection<Model.GruppiMerceologici>();
            datisalvare.Clear();
            // The list always starts with an empty model, so two database rows give a collection
            // of three items.
            datisalvare.Add(new GruppiMerceologici.Model.GruppiMerceologici());

            using (LibreriaDBContext con = new LibreriaDBContext()) {
                Model.GruppiMerceologici itemsalvare;
                foreach (gruppimerce item in con.gruppimerce) {
                    itemsalvare = new Model.GruppiMerceologici();
                    GestioneDB.CopiaProprieta<gruppimerce, Model.GruppiMerceologici>(item, itemsalvare);
                    // This matches the stored colour name against the loaded colour list. Unless
                    // GetCaricaColoriZENRELOR was called first on this instance, the list is empty and
                    // every Colore comes back null.
                    itemsalvare.Colore=ListaColori.FirstOrDefault(x=>x.Descrizione==item.Colore);

                    datisalvare.Add(itemsalvare);
                }
            }
            return datisalvare;
        }


        /// <summary>
        /// Unlike GetGruppiMerceologici, no empty first entry is added here.
        /// </summary>
        public ObservableCollection<Raggruppamentoarticoli> GetRaggruppamenti() {
            ObservableCollection<Raggruppamentoarticoli> datisalvare = new ObservableCollection<Raggruppamentoarticoli>();

            using (LibreriaDBContext con = new LibreriaDBContext()) {
                foreach (raggruppamentoarticoli item in con.raggruppamentoarticoli) {
                    Raggruppamentoarticoli itemsalvare = new Raggruppamentoarticoli();
                    GestioneDB.CopiaProprieta<raggruppamentoarticoli, Raggruppamentoarticoli>(item, itemsalvare);

                    datisalvare.Add(itemsalvare);
                }
            }
            return datisalvare;
        }



        /// <summary>
        /// When nuovo is true a new entity is built; otherwise the tracked entity with the same Id
        /// is loaded, so changes copied onto it are saved without an Add.
        /// </summary>
        public bool Aggiorna(Model.GruppiMerceologici itemdarec, bool nuovo) {
            using (LibreriaDBContext con = new LibreriaDBContext()) {

                gruppimerce item = null;
                if (nuovo)
                    item = new gruppimerce();
                else
                    item = con.gruppimerce.FirstOrDefault(z => z.Id == itemdarec.Id);

                // The plain property copy runs first, and the image and colour lines below then
                // overwrite what it wrote.
                GestioneDB.CopiaProprieta<Model.GruppiMerceologici, gruppimerce>(itemdarec, item);

                // Only the file name returned by CorreggiImmagine is stored, not the full source
                // path.
                item.Immagine=CorreggiImmagine(itemdarec.Immagine);
                // The colour is stored as the Descrizione string of the matching ListaColori
                // entry; with a null Colore the value left by the property copy stays.
                if (itemdarec.Colore != null)
                    item.Colore = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.Colore.Descrizione).Descrizione;

                // A parent Id of 0 means no parent: both the entity and the caller's model get
                // null, so a group saved with parent 0 becomes top level.
                if (item.IdParent == 0) {
                    itemdarec.IdParent = null;
                    item.IdParent = null;
                }

                if (nuovo)
                    con.gruppimerce.Add(item);
                // The result is whatever GestioneDB.Salvadati reports for this context.
                return GestioneDB.Salvadati(con);
            }
        }

        public bool Cancella(Model.GruppiMerceologici itemdacanc) {
            using (LibreriaDBContext con = new LibreriaDBContext()) {
                // If no row has this Id, nothing is removed, but Salvadati is still called.
                gruppimerce itemdanc = con.gruppimerce.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (itemdanc != null) {
                    con.gruppimerce.Remove(itemdanc);
                }
                return GestioneDB.Salvadati(con);
            }
        }

        /// <summary>
        /// Each call reloads every group from the database, and colours are resolved only if the
        /// colour list was loaded.
        /// </summary>
        internal Model.GruppiMerceologici GetGruppo(int id) {
            return GetGruppiMerceologici().FirstOrDefault(x => x.Id == id);
        }

        internal void Accorpa(int idelementodaaccorpare, int idelementonuovo) {
            using (LibreriaDBContext daContext = new LibreriaDBContext()) {
                // First throws if the group to merge does not exist, which happens before any
                // UPDATE runs.
                var familiadacanc = daContext.gruppimerce.First(x => x.Id == idelementodaaccorpare);
                var connection = daContext.Database.GetDbConnection();
                // The context's own connection is opened so the raw commands below run on it.
                connection.Open();

                using (var command = connection.CreateCommand()) {
                    // One command object is reused for five UPDATE statements, each moving rows
                    // from the old group Id to the new one in a different table.
                    string cmdText = string.Format("Update articoli set IdGruppoMerce=@idelementonuovo WHERE IdGruppoMerce = @idelementodaaccorpare");
                    command.CommandText = cmdText;
                    command.Parameters.Add(new SqlParameter("@idelementonuovo", idelementonuovo));
                    command.Parameters.Add(new SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
                    command.ExecuteNonQuery();
                    // Without clearing, the next Add would put a second parameter with the same
                    // name on the command.
                    command.Parameters.Clear();

                    cmdText = string.Format("Update promozioniarticoli set IdGruppoMerceologico=@idelementonuovo WHERE IdGruppoMerceologico = @idelementodaaccorpare");
                    command.CommandText = cmdText;
                    command.Parameters.Add(new SqlParameter("@idelementonuovo", idelementonuovo));
                    command.Parameters.Add(new SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
                    command.ExecuteNonQuery();

                    command.Parameters.Clear();

                    cmdText = string.Format("Update stampantiruoli set IdGruppoMerceologico=@idelementonuovo WHERE IdGruppoMerceologico = @idelementodaaccorpare");
                    command.CommandText = cmdText;
                    command.Parameters.Add(new SqlParameter("@idelementonuovo", idelementonuovo));
                    command.Parameters.Add(new SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
                    command.ExecuteNonQuery();

                    command.Parameters.Clear();

                    cmdText = string.Format("Update raccordihotelmovimenti set IdGruppoMerceologico=@idelementonuovo WHERE IdGruppoMerceologico = @idelementodaaccorpare");
                    command.CommandText = cmdText;
                    command.Parameters.Add(new SqlParameter("@idelementonuovo", idelementonuovo));
                    command.Parameters.Add(new SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
                    command.ExecuteNonQuery();

                    command.Parameters.Clear();

                    cmdText = string.Format("Update raggruppamentoarticolidettaglio set IdGruppoMerceologico=@idelementonuovo WHERE IdGruppoMerceologico = @idelementodaaccorpare");
                    command.CommandText = cmdText;
                    command.Parameters.Add(new SqlParameter("@idelementonuovo", idelementonuovo));
                    command.Parameters.Add(new SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
                    command.ExecuteNonQuery();

                    command.Parameters.Clear();
                }
                // The old group is removed only after all five tables point to the new Id, and it
                // is saved with SaveChanges directly, not through Salvadati.
                daContext.gruppimerce.Remove(familiadacanc);
                daContext.SaveChanges();
            }
        }

        /// <summary>
        /// Returns the value to store for an image. An empty input gives an empty string, a path
        /// that is not an existing file is returned as it is, and an existing file is copied into
        /// the shared images folder with its bare name returned; for example, an existing file
        /// C:\foto\pane.png is copied to \\server\share\immagini\pane.png and "pane.png" is
        /// returned.
        /// </summary>
        private string CorreggiImmagine(string immagineorigine) {
            // The UNC folder is built from InfoGlobali and created if it is missing, even when
            // there is no image to copy.
            string cartellaimmagini = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\immagini";
            if (!System.IO.Directory.Exists(cartellaimmagini))
                System.IO.Directory.CreateDirectory(cartellaimmagini);

            string dest = string.Empty;
            if (!string.IsNullOrEmpty(immagineorigine)) {
                if (System.IO.File.Exists(immagineorigine)) {
                    System.IO.FileInfo fileInfo = new System.IO.FileInfo(immagineorigine);
                    dest = fileInfo.Name;
                    string destinazione = cartellaimmagini + @"\" + fileInfo.Name;
                    // If the user declines to overwrite, the destination is set back to the source
                    // so the copy is skipped, while the file name is still returned.
                    if (System.IO.File.Exists(destinazione))
                        if (MessageBox.Show("Il file esiste! Vuoi sostituirlo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                            destinazione = immagineorigine;

                    if (immagineorigine != destinazione) {
                        try {
                            System.IO.File.Copy(immagineorigine, destinazione, true);

                        } catch (System.IO.IOException exc) {
                            // IOException messages are shown unless the source path contains
                            // ALLEGATI in any letter case; other exception types are not caught
                            // here.
                            if (!immagineorigine.ToUpper().Contains("ALLEGATI"))
                                MessageBox.Show(exc.Message);
                        }
                    }
                } else
                    dest = immagineorigine;

            }
            return dest;
        }
    }
}
