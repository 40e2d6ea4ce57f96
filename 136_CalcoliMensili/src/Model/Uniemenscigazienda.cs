/*
 * Holds one company-level CIG entry of a Uniemens return, linked to that return by
 * IdUniemensAzienda. It carries an authorization number, a one-character type, an optional amount
 * and a collection of Uniemenstag. Setters store the value and call OnPropertyChanged. The length
 * and digit limits are marked by attributes, which the setters don't enforce.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Company-level wage-supplement entry of a monthly return, with bridator authorization number, type
    /// and amount.
    /// </summary>
    public class Uniemenscigazienda:ZENRELORModel
    {
        private Int32 id;

        public Int32 Id
        {
            get { return this.id; }
            set { this.id = value; OnPropertyChanged(nameof(Id)); }
        }


        private Int32 iduniemensazienda;

        public Int32 IdUniemensAzienda
        {
            get { return this.iduniemensazienda; }
            set { this.iduniemensazienda = value; OnPropertyChanged(nameof(IdUniemensAzienda)); }
        }


        private string numeroautorizzazione;

        [LunghezzaMax(12)]
        public string NumeroAutorizzazione
        {
            get { return this.numeroautorizzazione; }
            set { this.numeroautorizzazione = value; OnPropertyChanged(nameof(NumeroAutorizzazione)); }
        }


        private string tipo;

        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return this.tipo; }
            set { this.tipo = value; OnPropertyChanged(nameof(Tipo)); }
        }


        /// <summary>
        /// Nullable, so an entry with no amount holds null rather than 0. Arithmetic on it yields
        /// null unless it is coalesced, for example with ?? 0.
        /// </summary>
        private Decimal? importo;

        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? Importo
        {
            get { return this.importo; }
            set { this.importo = value; OnPropertyChanged(nameof(Importo)); }
        }


        /// <summary>
        /// Tags stays null until assigned. Item changes are raised by the collection, while the
        /// setter fires only when the whole collection is replaced.
        /// </summary>
        private ObservableCollection<Uniemenstag> tags;

        public ObservableCollection<Uniemenstag> Tags
        {
            get { return this.tags; }
            set { this.tags = value; OnPropertyChanged(nameof(Tags)); }
        }


    }
}
