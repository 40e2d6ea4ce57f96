/*
 * Holds a record with a nullable Id, a description, a production type and optional links, and
 * validates itself through IDataErrorInfo. Each call to the indexer re-evaluates both required
 * fields, Descrizione and TipoProduzione, updating IsValid for the whole object while returning a
 * message only for the column asked about.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace Risorse.Model
{
    public class Reparti : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Nullable here, unlike the int Id of the other records, so a new record carries null
        /// until one is assigned.
        /// </summary>
        private Nullable<Int32> id;
        private string descrizione;
        private Byte tipoproduzione;
        private Nullable<Int32> deposito;
        private Nullable<Int32> sottoconto;
        private Nullable<Byte> colonnapaytv;
        private Nullable<Byte> sezionale;
        private Nullable<Int32> idparent;
        public Nullable<Int32> Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        [CifreIntere(1)]
        public Byte TipoProduzione
        {
            get { return tipoproduzione; }
            set { tipoproduzione = value; OnPropertyChanged("TipoProduzione"); }
        }
        public Nullable<Int32> Deposito
        {
            get { return deposito; }
            set { deposito = value; OnPropertyChanged("Deposito"); }
        }
        public Nullable<Int32> Sottoconto
        {
            get { return sottoconto; }
            set { sottoconto = value; OnPropertyChanged("Sottoconto"); }
        }

        [CifreIntere(2)]
        public Nullable<Byte> ColonnaPayTV
        {
            get { return colonnapaytv; }
            set { colonnapaytv = value; OnPropertyChanged("ColonnaPayTV"); }
        }

        [CifreIntere(1)]
        public Nullable<Byte> Sezionale
        {
            get { return sezionale; }
            set { sezionale = value; OnPropertyChanged("Sezionale"); }
        }
        public Nullable<Int32> IdParent
        {
            get { return idparent; }
            set { idparent = value; OnPropertyChanged("IdParent"); }
        }

        public string Error { get { return null; } }

        /// <summary>
        /// Example: with Descrizione empty and TipoProduzione 3, asking for "TipoProduzione"
        /// returns null yet leaves IsValid false, because the Descrizione check still runs.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string helpok = "Campo obbligatorio";
                string result = null;
                if (string.IsNullOrEmpty(Descrizione)) { IsValid = false; if (columnName == "Descrizione") result = helpok; }
                // TipoProduzione is a non-nullable Byte, so 0, its default, stands for missing.
                if (TipoProduzione == 0) { IsValid = false; if (columnName == "TipoProduzione") result = helpok; }
                return result;
            }
        }

    }
}
