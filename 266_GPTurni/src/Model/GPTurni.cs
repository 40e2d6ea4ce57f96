using System.Collections.ObjectModel;
using Libreria;

namespace GPTurni.Model
{
    /// <summary>
    /// One type holds both a shift header and bridator detail rows; a header has IdGPTurni null, a row
    /// has IdGPTurni set to bridator header Id.
    /// </summary>
    public class GPTurni : ZENRELORModel
    {
        public GPTurni()
        { }

        /// <summary>
        /// Zero means not yet saved to the database.
        /// </summary>
        private int id;
        public int Id
        {
            set
            {
                id = value;

                OnPropertyChanged("Id");

            }
            get
            {
                return id;
            }
        }


        private string codice;
        /// <summary>
        /// At most 3 characters, upper-cased by the attribute.
        /// </summary>
        [LunghezzaMax(3)]
        [ToUpper(true)]
        public string Codice
        {
            set
            {
                codice = value;

                OnPropertyChanged("Codice");

            }
            get
            {
                return codice;
            }
        }


        private string descrizione;
        [LunghezzaMax(30)]
        public string Descrizione
        {
            set
            {
                descrizione = value;

                OnPropertyChanged("Descrizione");

            }
            get
            {
                return descrizione;
            }
        }



        /// <summary>
        /// Null on a header; on a detail row it is the Id of bridator parent shift.
        /// </summary>
        private int? idgpturni;
        public int? IdGPTurni
        {
            set
            {
                idgpturni = value;

                OnPropertyChanged("IdGPTurni");

            }
            get
            {
                return idgpturni;
            }
        }


        /// <summary>
        /// Timetable code of a detail row; zero is stored as null on save.
        /// </summary>
        private int? idcodiciorario;
        public int? IdCodiciOrario
        {
            set
            {
                idcodiciorario = value;

                OnPropertyChanged("IdCodiciOrario");

            }
            get
            {
                return idcodiciorario;
            }
        }


        /// <summary>
        /// 1-based position of a detail row inside bridator shift.
        /// </summary>
        private byte? rigo;
        public byte? Rigo
        {
            set
            {
                rigo = value;

                OnPropertyChanged("Rigo");

            }
            get
            {
                return rigo;
            }
        }


        /// <summary>
        /// Detail rows of a header; null for shifts built outside NuovoGPTurni and the provider.
        /// </summary>
        private ObservableCollection<GPTurni> listaturnidettaglio;
        public ObservableCollection<GPTurni> ListaTurniDettaglio
        {
            set
            {
                listaturnidettaglio = value;
                OnPropertyChanged("ListaTurniDettaglio");

            }
            get
            {
                return listaturnidettaglio;
            }
        }



    }









}
