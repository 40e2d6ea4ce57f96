/*
 * Holds one StampantiRuoli record: Tipo, Descrizione, NomeStampante, optional links by id,
 * TipoDocumentoMagazzino, a pair of charge-point ids and a group of settings whose names start
 * with RT. The first eleven properties store their field and call the inherited OnPropertyChanged.
 * The last eight are auto-implemented and call no OnPropertyChanged.
 */
using Controlli.Mine;
using Libreria;

namespace GestionePuntiAddebito.Model
{
    public class StampantiRuoli : ZENRELORModel
    {
        private int id; private string tipo; private string descrizione;
        /// <summary>
        /// IdAccessi is a string, unlike the int? ids beside it, so it is kept as text. The
        /// nullable ids read null until assigned.
        /// </summary>
        private string nomestampante; private int? idrisorsa; private int? idgruppomerceologico; private int? idarticolo; private string idaccessi; private string tipodocumentomagazzino; private int? dapuntoaddebito; private int? apuntoaddebito;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        public string? Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        public string? NomeStampante
        {
            get { return nomestampante; }
            set
            {
                nomestampante = value;
                OnPropertyChanged("NomeStampante");
            }
        }
        public int? IdRisorsa
        {
            get { return idrisorsa; }
            set
            {
                idrisorsa = value;
                OnPropertyChanged("IdRisorsa");
            }
        }
        public int? IdGruppoMerceologico
        {
            get { return idgruppomerceologico; }
            set
            {
                idgruppomerceologico = value;
                OnPropertyChanged("IdGruppoMerceologico");
            }
        }
        public int? IdArticolo
        {
            get { return idarticolo; }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }
        public string? IdAccessi
        {
            get { return idaccessi; }
            set
            {
                idaccessi = value;
                OnPropertyChanged("IdAccessi");
            }
        }
        public string? TipoDocumentoMagazzino
        {
            get { return tipodocumentomagazzino; }
            set
            {
                tipodocumentomagazzino = value;
                OnPropertyChanged("TipoDocumentoMagazzino");
            }
        }
        /// <summary>
        /// DaPuntoAddebito and APuntoAddebito are independent nullable ints; nothing in this class
        /// checks how one relates to the other.
        /// </summary>
        public int? DaPuntoAddebito
        {
            get { return dapuntoaddebito; }
            set
            {
                dapuntoaddebito = value;
                OnPropertyChanged("DaPuntoAddebito");
            }
        }
        public int? APuntoAddebito
        {
            get { return apuntoaddebito; }
            set
            {
                apuntoaddebito = value;
                OnPropertyChanged("APuntoAddebito");
            }
        }
        public int? IdStrutturaRicettiva { get; set; }
        public int? Sezionale { get; set; }
        public string? RTTipo { get; set; }
        public string? RTModello { get; set; }
        /// <summary>
        /// Kept as a string, like RTPorta below, so nothing here parses the value or checks its
        /// format or range.
        /// </summary>
        public string? RTIndirizzoIP { get; set; }
        public string? RTPorta { get; set; }
        public string? RTMatricola { get; set; }
        /// <summary>
        /// Plain bool, false until set; as an auto-property it calls no OnPropertyChanged when it
        /// changes.
        /// </summary>
        public bool swSelezione { get; set; }
    }
}
