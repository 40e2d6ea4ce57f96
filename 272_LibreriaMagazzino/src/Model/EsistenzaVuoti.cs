/*
 * Tracks empties for each combination of customer, optional destination, deposit and article: how
 * many were given and returned, and how many remain to be given back. Stored properties write
 * their field and call the inherited OnPropertyChanged. EsistenzaMdi and swMdi are the exception:
 * they are plain auto-properties and raise nothing. QuantitaDaRendere is worked out on every read
 * from the initial, loaded and returned quantities through FunzioniNumeriche. The last document's
 * date, number and quantity are stored alongside as given.
 */
using Libreria;
using System;

namespace LibreriaMagazzino.Model
{
    [Serializable]
    public class EsistenzaVuoti : ZENRELORModel
    {
        int idcliente;
        /// <summary>
        /// The property name starts with a lower-case letter, unlike its siblings, so bindings and
        /// reflection must use idCliente exactly as written.
        /// </summary>
        public int idCliente
        {
            get { return idcliente; }
            set 
            {
                idcliente = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Nullable, so a row can be tied to the customer without a destination; Destinazione is a
        /// separate string set independently.
        /// </summary>
        int? iddestinazione;
        public int? IdDestinazione
        {
            get { return iddestinazione; }
            set
            {
                iddestinazione = value;
                OnPropertyChanged();
            }
        }
        string destinazione;
        public string Destinazione
        {
            get { return destinazione; }
            set
            {
                destinazione = value;
                OnPropertyChanged();
            }
        }
        int iddeposito;
        public int IdDeposito
        {
            get { return iddeposito; }
            set
            {
                iddeposito = value;
                OnPropertyChanged();
            }
        }
        string deposito;
        public string Deposito
        {
            get { return deposito; }
            set
            {
                deposito = value;
                OnPropertyChanged();
            }
        }
        int idarticolo;
        public int IdArticolo
        {
            get { return idarticolo; }
            set
            {
                idarticolo = value;
                OnPropertyChanged();
            }
        }
        string articolo;
        public string Articolo
        {
            get { return articolo; }
            set
            {
                articolo = value;
                OnPropertyChanged();
            }
        }
        string descrizionevuoto;
        public string DescrizioneVuoto
        {
            get { return descrizionevuoto; }
            set
            {
                descrizionevuoto = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// The three input quantities are nullable, so a missing figure stays distinct from zero
        /// until FunzioniNumeriche combines them.
        /// </summary>
        decimal? quantitainiziale;
        public decimal? QuantitaIniziale
        {
            get { return quantitainiziale; }
            set
            {
                quantitainiziale = value;
                OnPropertyChanged();
            }
        }
        decimal? quantitacarichi;
        public decimal? QuantitaCarichi
        {
            get { return quantitacarichi; }
            set
            {
                quantitacarichi = value;
                OnPropertyChanged();
            }
        }
        decimal? quantitaresi;
        public decimal? QuantitaResi
        {
            get { return quantitaresi; }
            set
            {
                quantitaresi = value;
                OnPropertyChanged();
            }
        }
        decimal? quantitadarendere;
        public decimal? QuantitaDaRendere
        {
            // Rebuilds the result from null on each read: it adds QuantitaIniziale, adds
            // QuantitaCarichi, then subtracts QuantitaResi, leaving the FunzioniNumeriche helpers
            // to decide how null operands are treated. If they add and subtract as named, 10
            // initial, 5 loaded and 3 returned give 12. The result never comes from a previous
            // read or from the setter.
            get 
            { 
                quantitadarendere=null;
                quantitadarendere=FunzioniNumeriche.AggiungiValore(quantitadarendere,QuantitaIniziale);
                quantitadarendere=FunzioniNumeriche.AggiungiValore(quantitadarendere,QuantitaCarichi);
                quantitadarendere=FunzioniNumeriche.SottraiValore(quantitadarendere,QuantitaResi);
                return quantitadarendere;
            }
            set 
            { 
                quantitadarendere = value;
                OnPropertyChanged();
            }
        }
        decimal? consegnata;
        public decimal? Consegnata
        {
            get { return consegnata; }
            set
            {
                consegnata = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Changes to EsistenzaMdi and swMdi raise no notification, so a bound view sees them only
        /// when it re-reads the row.
        /// </summary>
        public decimal? EsistenzaMdi { get; set; }
        public bool swMdi { get; set; }
        DateTime? dataultimodocumento;
        public DateTime? DataUltimoDocumento
        {
            get { return dataultimodocumento; }
            set
            {
                dataultimodocumento = value;
                OnPropertyChanged();
            }
        }
        string numeroultimodocumento;
        public string NumeroUltimoDocumento
        {
            get { return numeroultimodocumento; }
            set
            {
                numeroultimodocumento = value;
                OnPropertyChanged();
            }
        }
        decimal? quantitaultimodocumento;
        public decimal? QuantitaUltimoDocumento
        {
            get { return quantitaultimodocumento; }
            set
            {
                quantitaultimodocumento = value;
                OnPropertyChanged();
            }
        }
    }
}
