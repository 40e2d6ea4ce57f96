/*
 * Links a family-member record to a Dipendente in Dichiarante, to a
 * GestioneAnagrafica.Model.Anagrafica in DatiAnagrafici and to a Tabelle entry in Relazione, as a
 * bindable model whose setters raise change notifications. Only Relazione is required by the
 * IDataErrorInfo indexer. Dichiarante and DatiAnagrafici may stay null without producing an error.
 */
using Libreria;
using Libreria.GestioneTabelle;
using System.ComponentModel;

namespace RapportiLavoro.Model
{
    public class Anagraficafamiliari : Libreria.ZENRELORModel, IDataErrorInfo
    {
        int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        Dipendente dichiarante;
        public Dipendente Dichiarante
        {
            get => dichiarante;
            set
            {
                dichiarante = value;
                OnPropertyChanged(nameof(Dichiarante));
            }
        }
        GestioneAnagrafica.Model.Anagrafica datianagrafici;
        
        public GestioneAnagrafica.Model.Anagrafica DatiAnagrafici
        {
            get => datianagrafici;
            set
            {
                datianagrafici = value;
                OnPropertyChanged(nameof(DatiAnagrafici));
            }
        }
        Tabelle relazione;
        public Tabelle Relazione
        {
            get => relazione;
            set
            {
                relazione = value;
                OnPropertyChanged(nameof(Relazione));
            }
        }

        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // IsValid depends only on Relazione, so it is false whenever Relazione is null,
                // whichever column was queried.
                IsValid = true;
                var obbligatorio = "Campo obbligatorio";
                string result = null;

                if (this.Relazione == null)
                {
                    IsValid = false;
                    if (columnName == nameof(Relazione)) result = obbligatorio;
                }
                return result;
            }
        }
    }
}
