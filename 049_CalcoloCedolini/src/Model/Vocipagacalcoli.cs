/*
 * Holds one calculation row of a pay item: a Progressivo number, a TipoValore code, the Valore
 * amount and an Operazione code, each behind a setter that stores and then announces the property.
 * Rows of this type fill Vocipaga.CalcoliDatoBase and Vocipaga.CalcoliMoltiplicatore, and IdVoce
 * is their only link back to the item.
 */
using Libreria;
using System;

namespace CalcoloCedolini.Model
{
    public class Vocipagacalcoli : ZENRELORModel
    {
        private Int32 id;
        private Int32 idvoce;
        private String tipo;
        private Int16 progressivo;
        private String tipovalore;
        private Decimal valore;
        private String operazione;

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public Int32 IdVoce
        {
            get { return idvoce; }
            set { idvoce = value; OnPropertyChanged("IdVoce"); }
        }

        [LunghezzaMax(1)]
        public String Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        public Int16 Progressivo
        {
            get { return progressivo; }
            set { progressivo = value; OnPropertyChanged("Progressivo"); }
        }

        [LunghezzaMax(1)]
        public String TipoValore
        {
            get { return tipovalore; }
            set { tipovalore = value; OnPropertyChanged("TipoValore"); }
        }

        /// <summary>
        /// Valore is a non-nullable Decimal that reads 0 when unset and carries CifreIntere(7), the
        /// widest integer limit among these models.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public Decimal Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged("Valore"); }
        }

        [LunghezzaMax(1)]
        public String Operazione
        {
            get { return operazione; }
            set { operazione = value; OnPropertyChanged("Operazione"); }
        }
    }

}
