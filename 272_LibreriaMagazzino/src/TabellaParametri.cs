using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using LibreriaMagazzino.Model;

namespace LibreriaMagazzino
{
    /// <summary>
    /// The saved article selections of the article search (rows "SELART" of tabellaparametri:
    /// Codice names the selection, Valori holds the article ids joined by "-").
    /// </summary>
    public static class TabellaParametri
    {
        /// <summary>
        /// The saved selections ordered by code.
        /// </summary>
        public static ObservableCollection<Tabellaparametri> LeggiSelezioni()
        {
            ObservableCollection<Tabellaparametri> lista = new ObservableCollection<Tabellaparametri>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var row in db.tabellaparametri.Where(x => x.TipoTabella == "SELART").OrderBy(x => x.Codice))
                {
                    Tabellaparametri riga = new Tabellaparametri();
                    row.CopiaProprieta(riga);
                    lista.Add(riga);
                }
            }
            return lista;
        }

        /// <summary>
        /// Saves the selection: a new row when its Id is 0, else the row with that Id.
        /// </summary>
        public static void AggiornaTabellaParametri(Tabellaparametri itemdarec)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.tabellaparametri rec;
                if (itemdarec.Id == 0)
                {
                    rec = new Libreria.Model.tabellaparametri();
                    db.tabellaparametri.Add(rec);
                }
                else
                    rec = db.tabellaparametri.First(x => x.Id == itemdarec.Id);
                itemdarec.CopiaProprieta(rec, true);
                GestioneDB.Salvadati(db);
                itemdarec.Id = rec.Id;
            }
        }

        /// <summary>
        /// Deletes the saved selection.
        /// </summary>
        public static void CancellaTabellaParametri(Tabellaparametri itemdacanc)
        {
            Libreria.TabellaParametri.CancellaTabella(itemdacanc.Id);
        }
    }
}
