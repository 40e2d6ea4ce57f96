/*
 * Holds account settings for one activity sector and one structure. For each of three groups,
 * cliente, fornitore and socio, it keeps a nullable id, a nullable account id and a description
 * string. Every setter stores its value and raises OnPropertyChanged for that property alone. The
 * ids and descriptions are therefore set independently, and nothing here keeps them in step.
 */
using Libreria;

namespace SettoriAttivita.Model
{
    /// <summary>
    /// Unlike the other models, this class implements no IDataErrorInfo. No field is validated, and
    /// IsValid is never set here.
    /// </summary>
    public class Settoriattivitaconti : ZENRELORModel
    {
        /// <summary>
        /// Declared short to match Settoriattivita.Id.
        /// </summary>
        private short idsettore;
        /// <summary>
        /// IdStruttura and CodiceStruttura are non-nullable ints and read 0 until set.
        /// </summary>
        private int idstruttura;
        private int codicestruttura;
        /// <summary>
        /// The group ids are nullable, so null marks a value that was never set, separate from 0.
        /// </summary>
        private int? idcliente;
        private int? idcontocliente;
        /// <summary>
        /// Changing a description raises a change only for itself, not for the matching id.
        /// </summary>
        private string descrizionecliente;
        private int? idfornitore;
        private int? idcontofornitore;
        private string descrizioneFornitore;
        private int? idsocio;
        private int? idcontosocio;
        private string descrizionesocio;

        public short IdSettore
        {
            get { return idsettore; }
            set
            {
                idsettore = value;
                OnPropertyChanged(nameof(IdSettore));
            }
        }

        public int IdStruttura
        {
            get { return idstruttura; }
            set
            {
                idstruttura = value;
                OnPropertyChanged(nameof(IdStruttura));
            }
        }

        public int CodiceStruttura
        {
            get { return codicestruttura; }
            set
            {
                codicestruttura = value;
                OnPropertyChanged(nameof(CodiceStruttura));
            }
        }

        public int? IdCliente
        {
            get { return idcliente; }
            set
            {
                idcliente = value;
                OnPropertyChanged(nameof(IdCliente));
            }
        }

        public int? IdContoCliente
        {
            get { return idcontocliente; }
            set
            {
                idcontocliente = value;
                OnPropertyChanged(nameof(IdContoCliente));
            }
        }

        public string DescrizioneCliente
        {
            get { return descrizionecliente; }
            set
            {
                descrizionecliente = value;
                OnPropertyChanged(nameof(DescrizioneCliente));
            }
        }

        public int? IdFornitore
        {
            get { return idfornitore; }
            set
            {
                idfornitore = value;
                OnPropertyChanged(nameof(IdFornitore));
            }
        }

        public int? IdContoFornitore
        {
            get { return idcontofornitore; }
            set
            {
                idcontofornitore = value;
                OnPropertyChanged(nameof(IdContoFornitore));
            }
        }

        public string DescrizioneFornitore
        {
            get { return descrizioneFornitore; }
            set
            {
                descrizioneFornitore = value;
                OnPropertyChanged(nameof(DescrizioneFornitore));
            }
        }

        public int? IdSocio
        {
            get { return idsocio; }
            set
            {
                idsocio = value;
                OnPropertyChanged(nameof(IdSocio));
            }
        }

        public int? IdContoSocio
        {
            get { return idcontosocio; }
            set
            {
                idcontosocio = value;
                OnPropertyChanged(nameof(IdContoSocio));
            }
        }

        public string DescrizioneSocio
        {
            get { return descrizionesocio; }
            set
            {
                descrizionesocio = value;
                OnPropertyChanged(nameof(DescrizioneSocio));
            }
        }




    }
}
