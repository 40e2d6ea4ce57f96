/*
 * Plain holder of six optional tc ids and two lists of Tagliecoloritb, one for ListaTaglie and one
 * for ListaColori. Both lists start null, and the class does not derive from ZENRELORModel.
 */
using System.Collections.ObjectModel;
using Libreria;

namespace LibreriaMagazzino.Model
{
    public class ArticoliTaglie
    {

        public int? tcIdColore { get; set; }
        public int? tcIdTessuto { get; set; }
        public int? tcIdSettore { get; set; }
        public int? tcIdMotivo { get; set; }
        public int? tcIdCollezione { get; set; }
        public int? tcIdStagione { get; set; }
        public ObservableCollection<Tagliecoloritb> ListaTaglie { get; set; }
        public ObservableCollection<Tagliecoloritb> ListaColori { get; set; }


    }
}
