/*
 * Supplies the label editor's lookup data: bookmark records read through GestioneDB and narrowed
 * to one module and three tables, plus the font families installed on the machine, each wrapped as
 * a Tabelle entry.
 */
using System.Linq;
using System.Collections.ObjectModel;
using Libreria;
using Libreria.Model;
using Etichette.Model;
using Libreria.GestioneTabelle;
using System.Drawing;
using System.Drawing.Text;

namespace Etichette.DataAccess
{
    public class EtichetteProvider
    {
        public EtichetteProvider()
        {
        }

        private void CaricaDati()
        {   
        }

        internal ObservableCollection<Segnalibri> LeggiSegnalibri()
        {
            ObservableCollection<Segnalibri> lista;
            lista = GestioneDB.CaricaDatiFiles<Segnalibri, Libreria.Model.segnalibri>();
            // Keeps only records with Modulo "E" and NomeTabella Articoli, Anagrafica or Movmag;
            // the view-model's ImpostaListaTipo later splits them by these three names.
            lista = new ObservableCollection<Segnalibri>(lista.Where(x => x.Modulo == "E" && (x.NomeTabella == "Articoli" || x.NomeTabella == "Anagrafica" || x.NomeTabella == "Movmag")));
            return lista;
        }

        internal ObservableCollection<Tabelle> LetturaFont()
        {
            ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle>();
            InstalledFontCollection col = new InstalledFontCollection();
            FontFamily[] fonts = col.Families;

            lista = new ObservableCollection<Tabelle>();
            // One entry per installed family, with only Descrizione set, to the family name.
            foreach (FontFamily font in fonts)
                lista.Add(new Tabelle { Descrizione = font.Name });
            return lista;
        }
    }
}
