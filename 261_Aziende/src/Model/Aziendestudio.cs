/*
 * Bindable link from an IdAziende to an IdStudio, with an optional IdProfessionista, a Utilizzo
 * string and two display descriptions.
 */
using Libreria;
using GestioneAnagrafica.Model;
namespace Aziende.Model
{
    public class Aziendestudio : ZENRELORModel
    {
        int id;
        /// <summary>
        /// IdAziende is a short while the other ids are int, so it cannot hold values above 32767.
        /// </summary>
        short idaziende;
        string utilizzo;
        int? idprofessionista;
        int idstudio;

        public int Id
        {
            get { return id; }
            set { id = value;OnPropertyChanged("Id"); }
        }

        public short IdAziende
            {
            get { return idaziende; }
            set { idaziende = value;OnPropertyChanged("IdAziende"); }
            }

        [LunghezzaMax(10)]
        public string Utilizzo
        {
            get { return utilizzo; }
            set { utilizzo = value;OnPropertyChanged("Utilizzo"); }
        }

        /// <summary>
        /// Nullable, so a link may have no IdProfessionista.
        /// </summary>
        public int? IdProfessionista
        {
            get { return idprofessionista; }
            set { idprofessionista = value;OnPropertyChanged("IdProfessionista"); }
        }

        public int IdStudio
        {
            get { return idstudio; }
            set { idstudio = value;OnPropertyChanged("IdStudio"); }
        }

        /// <summary>
        /// These two are auto-properties without OnPropertyChanged. Changing them after binding
        /// does not refresh the view.
        /// </summary>
        public string DescrizioneRuolo { get; set; }
        public string DescrizioneStudio { get; set; }
        }
    }
