/*
 * Holds one ImportoRata entry tied to a payslip through IdCedolini and to another record through
 * IdRapportiLavoroRatei, together with its MeseCompetenza. Every value is non-nullable, so a new
 * instance starts with zeros. Each setter stores its field and then calls OnPropertyChanged with
 * its own property name.
 */
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Cedoliniratei : ZENRELORModel 
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private int idrapportilavororatei;
        public int IdRapportiLavoroRatei
        {
            get { return idrapportilavororatei; }
            set
            {
                idrapportilavororatei = value;
                OnPropertyChanged("IdRapportiLavoroRatei");
            }
        }
        private int idcedolini;
        public int IdCedolini
        {
            get { return idcedolini; }
            set
            {
                idcedolini = value;
                OnPropertyChanged("IdCedolini");
            }
        }
        /// <summary>
        /// A plain decimal with no sign or digit check, so negative amounts are stored as given.
        /// </summary>
        private decimal importorata;
        public decimal ImportoRata
        {
            get { return importorata; }
            set
            {
                importorata = value;
                OnPropertyChanged("ImportoRata");
            }
        }
        /// <summary>
        /// A plain int with no range check. Because 0 is both the default and an accepted value, an
        /// unset month cannot be told apart from an explicit 0.
        /// </summary>
        private int mesecompetenza;
        public int MeseCompetenza
        {
            get { return mesecompetenza; }
            set
            {
                mesecompetenza = value;
                OnPropertyChanged("MeseCompetenza");
            }
        }
        public Cedoliniratei()
        {
        }
    }
}
