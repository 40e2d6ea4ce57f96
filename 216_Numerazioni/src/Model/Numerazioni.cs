/*
 * Holds one numbering counter. It stores a key, the current value, a prefix, a digit count and a
 * suffix, plus the company, activity, year, alphanumeric code, numeric code and day that the
 * counter is scoped to. Each notifying setter raises the inherited OnPropertyChanged. The
 * IDataErrorInfo indexer checks one column per call against the Richiesta flags of the attached
 * Tipo and writes the inherited IsValid. IsValid therefore reflects only the column checked most
 * recently.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.ComponentModel;

namespace Numerazioni.Model
{



    public class Numerazioni : ZENRELORModel, IDataErrorInfo
    {
        private string chiave;
        private int valore;
        private string prefisso;
        private byte? numerocifre;
        private string suffisso;
        private short? numeroalternativo;
        private short azienda;
        private short attivita;
        private short anno;

        private string codicealf;
        private int codicenum;
        private DateTime? giorno;


        public int Id { get; set; }
        public Tipinumerazioni Tipo { get; set; }
        [LunghezzaMax(30)]
        public string Chiave { get => chiave; set { chiave = value; OnPropertyChanged("Chiave"); } }
        public int Valore { get => valore; set { valore = value; OnPropertyChanged("Valore"); } }
        [LunghezzaMax(5)]
        public string Prefisso { get => prefisso; set { prefisso = value; OnPropertyChanged("Prefisso"); } }
        public byte? NumeroCifre { get => numerocifre; set { numerocifre = value; OnPropertyChanged("NumeroCifre"); } }
        [LunghezzaMax(5)]
        public string Suffisso { get => suffisso; set { suffisso = value; OnPropertyChanged("Suffisso"); } }
        public short? NumeroAlternativo { get => numeroalternativo; set { numeroalternativo = value; OnPropertyChanged("NumeroAlternativo"); } }
        public short Azienda { get => azienda; set { azienda = value; OnPropertyChanged("Azienda"); } }
        /// <summary>
        /// Plain flag with no change notification. While it is false, the indexer reports Azienda
        /// inesistente, so whoever fills Azienda must also set this flag.
        /// </summary>
        public bool swazienda { get; set; }
        public short Attivita { get => attivita; set { attivita = value; OnPropertyChanged("Attivita"); } }
        public bool swattivita { get; set; }
        public short Anno { get => anno; set { anno = value; OnPropertyChanged("Anno"); } }
        public bool swanno { get; set; }
        public string CodiceAlf { get => codicealf; set { codicealf = value; OnPropertyChanged("CodiceAlf"); } }
        public bool swcodicealf { get; set; }
        public int CodiceNum { get => codicenum; set { codicenum = value; OnPropertyChanged("CodiceNum"); } }
        public DateTime? Giorno { get => giorno; set { giorno = value; OnPropertyChanged("Giorno"); } }
        public bool swcodicenum { get; set; }


        /// <summary>
        /// Always null, so no object-level error is ever reported; every check is per column in the
        /// indexer below.
        /// </summary>
        public string Error { get { return null; } }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset on every call, so a failing column is forgotten as soon as a
                // passing column is queried next.
                IsValid = true;
                string msgErrore = "Campo obbligatorio";
                string? vErrore = null;
                switch (columnName)
                {
                    case "Azienda":
                        // The existence check runs first and the required check may overwrite its
                        // message. With a type that requires the company, Azienda 0 and swazienda
                        // false, the result is Campo obbligatorio.
                        if (!swazienda)
                            vErrore = "Azienda inesistente";
                        // A null Tipo or a null flag counts as not required, so only the existence
                        // check above can fail.
                        if ((Tipo?.RichiestaAzienda ?? false) && Azienda == 0)
                            vErrore = msgErrore;
                        break;
                    case "Attivita":
                        if (!swattivita)
                            vErrore = "Attività inesistente";
                        if ((Tipo?.RichiestaAttivita ?? false) && Attivita == 0)
                            vErrore = msgErrore;
                        break;
                    case "Anno":
                        // Anno is rejected only when the type requires a year and the value is 0.
                        if ((Tipo?.RichiestaAnno ?? false) && Anno == 0)                           
                            vErrore = msgErrore;
                        break;
                    case "CodiceNum":
                        if ((Tipo?.RichiestaCodiceNum ?? false) && CodiceNum == 0)
                            vErrore = msgErrore;
                        break;
                    case "CodiceAlf":
                        // Both null and empty count as missing, but a string of spaces passes.
                        if ((Tipo?.RichiestaCodiceAlf ?? false) && string.IsNullOrEmpty(CodiceAlf))
                            vErrore = msgErrore;
                        break;

                    // Any other column, such as Chiave or Valore, always validates.
                    default:
                        break;
                }
                if (vErrore != null)
                    IsValid = false;
                return vErrore;
            }
        }

    }
}
