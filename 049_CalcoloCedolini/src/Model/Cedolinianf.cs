/*
 * Holds one record's values as properties backed by private fields. Each setter stores the new
 * value, then calls the inherited OnPropertyChanged with that property's own name, so listeners
 * hear of every assignment, even one that leaves the value unchanged. swPagato is computed from
 * IdCedolini, and swAnfAlRichiedente is an auto-property outside this notification pattern.
 */
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Cedolinianf : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                // The string passed must match the property name exactly, as it does in every
                // setter here; a mismatch would announce a change to a different or nonexistent
                // property.
                OnPropertyChanged("Id");
            }
        }

        private int idrapportilavoroanf;
        public int IdRapportilavoroanf
        {
            get
            {
                return idrapportilavoroanf;
            }
            set
            {
                idrapportilavoroanf = value;
                OnPropertyChanged("IdRapportilavoroanf");
            }
        }

        private string? tipo;
        [LunghezzaMax(1)]
        public string? Tipo
        {
            get
            {
                return tipo;
            }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        private int mese;
        public int Mese
        {
            get
            {
                return mese;
            }
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }
        private int giorni;
        public int Giorni
        {
            get
            {
                return giorni;
            }
            set
            {
                giorni = value;
                OnPropertyChanged("Giorni");
            }
        }

        private decimal importo;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Importo
        {
            get
            {
                return importo;
            }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        private int? idcedolini;
        public int? IdCedolini
        {
            get
            {
                return idcedolini;
            }
            // Assigning this also changes what swPagato returns, but only "IdCedolini" is
            // announced, so a listener bound to swPagato gets no notification from this setter.
            set
            {
                idcedolini = value;
                OnPropertyChanged("IdCedolini");
            }
        }

        private bool? swcovidfis;
        public bool? swCovidFis
        {
            get
            {
                return swcovidfis;
            }
            set
            {
                swcovidfis = value;
                OnPropertyChanged("swCovidFis");
            }
        }

        private decimal? importodl79;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ImportoDL79
        {
            get
            {
                return importodl79;
            }
            set
            {
                importodl79 = value;
                OnPropertyChanged("ImportoDL79");
            }
        }

        public bool swPagato
        {
            get
            {
                // Has no field or setter and is true whenever IdCedolini is non-null: an
                // IdCedolini of 0 gives true, while null gives false.
                return IdCedolini.HasValue;
            }
        }

        /// <summary>
        /// Unlike the properties above, this auto-property never calls OnPropertyChanged, so
        /// assigning it raises no notification.
        /// </summary>
        public bool? swAnfAlRichiedente { get; set; }
    }
}
