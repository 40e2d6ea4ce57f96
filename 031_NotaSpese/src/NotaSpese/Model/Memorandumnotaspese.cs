/*
 * Models one expense note tied to an appointment and a technician, with route, description,
 * own-vehicle km and three optional amounts. Each stored field raises OnPropertyChanged from its
 * setter, while Appuntamento and Cliente are plain properties that NotaSpeseProvider fills when
 * building a note. Validation goes through IDataErrorInfo: the indexer checks that IdMemorandum,
 * Data and IdTecnico are set and records the overall outcome in IsValid. The LunghezzaMax,
 * CifreIntere and CifreDecimali attributes attach limits to the text and amount fields.
 */
using System;
using Libreria;

namespace NotaSpese.Model
{
    public class Memorandumnotaspese : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        int id;
        int idmemorandum;
        DateTime data;
        string tratta;
        string descrizione;
        short? kmmezzoproprio;
        decimal? pedaggi;
        decimal? vitto;
        decimal? varie;
        int idtecnico;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int IdMemorandum
        {
            get { return idmemorandum; }
            set { idmemorandum = value; OnPropertyChanged("IdMemorandum"); }
        }

        public DateTime Data
        {
            get { return data; }
            set { data = value; OnPropertyChanged("Data"); }
        }

        [LunghezzaMax(50)]
        public string Tratta
        {
            get { return tratta; }
            set { tratta = value; OnPropertyChanged("Tratta"); }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        public short? KmMezzoProprio
        {
            get { return kmmezzoproprio; }
            set { kmmezzoproprio = value; OnPropertyChanged("KmMezzoProprio"); }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Pedaggi
        {
            get { return pedaggi; }
            set { pedaggi = value; OnPropertyChanged("Pedaggi"); }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Vitto
        {
            get { return vitto; }
            set { vitto = value; OnPropertyChanged("Vitto"); }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Varie
        {
            get { return varie; }
            set { varie = value; OnPropertyChanged("Varie"); }
        }


        public int IdTecnico
        {
            get { return idtecnico; }
            set { idtecnico = value; OnPropertyChanged("IdTecnico"); }
        }

        #region IDataErrorInfo

        /// <summary>
        /// Always null: errors are reported per property only, through the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Every call checks all three required fields and sets IsValid from all of them, whichever
        /// column is asked; the message goes only to the column that is empty. Example:
        /// IdMemorandum 5, Data unset, IdTecnico 3: asking for "Tratta" returns null yet leaves
        /// IsValid false, asking for "Data" returns "Campo obbligatorio".
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msg = "Campo obbligatorio";
                string result = null;
                if (IdMemorandum == 0)
                {
                    IsValid = false;
                    if (columnName == "IdMemorandum")
                        result = msg;
                }
                // DateTime.MinValue is the default of a never-assigned Data, so it counts as
                // missing.
                if (Data == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "Data")
                        result = msg;
                }
                if (IdTecnico == 0)
                {
                    IsValid = false;
                    if (columnName == "IdTecnico")
                        result = msg;
                }
                return result;
            }
        }

        #endregion


        /// <summary>
        /// No change notification here or on Cliente; GetNotaSpese assigns both when it builds the
        /// note.
        /// </summary>
        public Memorandum Appuntamento { get; set; }

        public Cliente Cliente { get; set; }

    }

}
