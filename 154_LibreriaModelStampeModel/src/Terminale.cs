/*
 * Configuration record for a terminal that validates itself through IDataErrorInfo. Its properties
 * give a file path, a barcode position and length, an optional quantity position, length and
 * decimal position, and a separator value, tagged with OrdineClasse values 0 to 6 in declaration
 * order. Codice, PercorsoFile, PosizioneBarcode and LunghezzaBarcode are required; the quantity
 * settings and the separator are not checked.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace LibreriaModelStampe.Model
{
    public class Terminale : ZENRELORModel, IDataErrorInfo
    {
        int id;
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        string codice;
        public string Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); } }

        string percorsofile;
        [OrdineClasse(Valore = 0)]
        public string PercorsoFile { get => percorsofile; set { percorsofile = value; OnPropertyChanged("PercorsoFile"); } }

        int posizionebarcode;
        /// <summary>
        /// Validation treats 0 as missing, so any non-zero int passes the check, negative values
        /// included.
        /// </summary>
        [OrdineClasse(Valore = 1)]
        public int PosizioneBarcode { get => posizionebarcode; set { posizionebarcode = value; OnPropertyChanged("PosizioneBarcode"); } }

        int lunghezzabarcode;
        [OrdineClasse(Valore = 2)]
        public int LunghezzaBarcode { get => lunghezzabarcode; set { lunghezzabarcode = value; OnPropertyChanged("LunghezzaBarcode"); } }

        int? posizionequantita;
        /// <summary>
        /// The three quantity settings are nullable and never validated, so a terminal can be valid
        /// with no quantity layout at all.
        /// </summary>
        [OrdineClasse(Valore = 3)]
        public int? PosizioneQuantita { get => posizionequantita; set { posizionequantita = value; OnPropertyChanged("PosizioneQuantita"); } }

        int? lunghezzaquantita;
        [OrdineClasse(Valore = 4)]
        public int? LunghezzaQuantita { get => lunghezzaquantita; set { lunghezzaquantita = value; OnPropertyChanged("LunghezzaQuantita"); } }

        int? posizionevirgolaquantita;
        [OrdineClasse(Valore = 5)]
        public int? PosizioneVirgolaQuantita { get => posizionevirgolaquantita; set { posizionevirgolaquantita = value; OnPropertyChanged("PosizioneVirgolaQuantita"); } }

        string valoreseparazione;
        [OrdineClasse(Valore = 6)]
        public string ValoreSeparazione { get => valoreseparazione; set { valoreseparazione = value; OnPropertyChanged("ValoreSeparazione"); } }

        /// <summary>
        /// Always null; messages come only from the indexer.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset to true and then cleared by any of the four failing checks,
                // whatever columnName is asked for. For example, with PercorsoFile empty and
                // Codice set, asking for "Codice" returns null but leaves IsValid false.
                IsValid = true;

                string messagObbligatorio = "Campo obbligatorio";

                string result = null;
                if (String.IsNullOrEmpty(Codice)) { IsValid = false; if (columnName == "Codice") result = messagObbligatorio; }
                if (String.IsNullOrEmpty(PercorsoFile)) { IsValid = false; if (columnName == "PercorsoFile") result = messagObbligatorio; }
                if (PosizioneBarcode == 0) { IsValid = false; if (columnName == "PosizioneBarcode") result = messagObbligatorio; }
                // Only these four fields are required; ValoreSeparazione may be null or empty.
                if (LunghezzaBarcode == 0) { IsValid = false; if (columnName == "LunghezzaBarcode") result = messagObbligatorio; }

                return result;
            }
        }
    }
}
