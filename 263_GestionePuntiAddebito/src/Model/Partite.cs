/*
 * Describes one entry with an IdAziendaAttivita, an IdClifor and a Clifor object, a one-character
 * type, a document date, number and description, an amount, an optional IdCassa and a payment
 * type. Each setter stores its value and raises a property-change notification. Nothing here
 * validates fields or links them to each other.
 */
using Libreria;
using System;

namespace GestionePuntiAddebito.Model
{
    public class Partite : ZENRELORModel
    {
        private Int32 id;

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private Int16 idaziendaattivita;

        public Int16 IdAziendaAttivita
        {
            get { return idaziendaattivita; }
            set { idaziendaattivita = value; OnPropertyChanged("IdAziendaAttivita"); }
        }


        /// <summary>
        /// IdClifor and the Clifor object are separate fields. Setting one leaves the other
        /// unchanged, and nothing here keeps Clifor.Id equal to IdClifor.
        /// </summary>
        private Int32 idclifor;

        public Int32 IdClifor
        {
            get { return idclifor; }
            set { idclifor = value; OnPropertyChanged("IdClifor"); }
        }

        private String tipo;
        [LunghezzaMax(1)]
        public String Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }


        /// <summary>
        /// DataDocumento is non-nullable, so an entry whose date was never set reads
        /// DateTime.MinValue rather than null.
        /// </summary>
        private DateTime datadocumento;

        public DateTime DataDocumento
        {
            get { return datadocumento; }
            set { datadocumento = value; OnPropertyChanged("DataDocumento"); }
        }

        private String numerodocumento;
        [LunghezzaMax(20)]
        public String NumeroDocumento
        {
            get { return numerodocumento; }
            set { numerodocumento = value; OnPropertyChanged("NumeroDocumento"); }
        }

        private String descrizione;
        [LunghezzaMax(50)]
        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        private Decimal importo;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Decimal Importo
        {
            get { return importo; }
            set { importo = value; OnPropertyChanged("Importo"); }
        }

        /// <summary>
        /// IdCassa is nullable, so an entry can exist without a linked cash id.
        /// </summary>
        private Int32? idcassa;

        public Int32? IdCassa
        {
            get { return idcassa; }
            set { idcassa = value; OnPropertyChanged("IdCassa"); }
        }

        private Clifor clifor;

        public Clifor Clifor
        {
            get { return clifor; }
            set { clifor = value; OnPropertyChanged("Clifor"); }
        }

        /// <summary>
        /// Typed as Object, so any value can be stored, and a consumer must cast it to whatever
        /// type it expects.
        /// </summary>
        private Object tipopagamento;

        public Object TipoPagamento
        {
            get { return tipopagamento; }
            set { tipopagamento = value; OnPropertyChanged("TipoPagamento"); }
        }

    }
}
