/*
 * Defines the bindable model objects for annotations, module choices, room-preparation lines and a
 * selectable merge candidate. Their settable properties raise change notifications. Annotazioni
 * reports required-field errors through IDataErrorInfo.
 */
using Libreria;
using System.ComponentModel;

namespace Annotazioni.Model
{
    public class Annotazioni : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string descrizione;
        private string? note;
        private byte modulo;
        private string? tipo;
        private decimal? valore;

        public new int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        [LunghezzaMax(50)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        [LunghezzaMax(999)]
        public string? Note { get => note; set { note = value; OnPropertyChanged("Note"); } }
        [CifreIntere(1)]
        public byte Modulo { get => modulo; set { modulo = value; OnPropertyChanged("Modulo"); } }
        [LunghezzaMax(2)]
        public string? Tipo { get => tipo; set { tipo = value; OnPropertyChanged("Tipo"); } }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Valore { get => valore; set { valore = value; OnPropertyChanged("Valore"); } }

        /// <summary>
        /// Reports no object-level error; validation is done per column through the indexer.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// Runs both checks on every lookup. IsValid ends false if either check fails, but a
        /// message is returned only for the column asked about. For example, with Descrizione empty
        /// and Modulo 3, asking for "Modulo" returns null while IsValid is still false.
        /// </summary>
        public new string this[string columnName]
        {
            get
            {
                IsValid = true;
                var MessaggioErrore = "Campo obbligatorio";
                string? Riga = null;

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") { Riga = MessaggioErrore; }
                }

                // Modulo is a byte, so 0 counts as no module chosen.
                if (Modulo == 0)
                {
                    IsValid = false;
                    if (columnName == "Modulo") { Riga = MessaggioErrore; }
                }

                return Riga;
            }
        }
    }

    /// <summary>
    /// Plain holder with no change notification, filled by CaricaAnnotazioniModulo with Id and
    /// Descrizione.
    /// </summary>
    public class Moduli
    {
        public byte Id {get; set;}
        public string? Descrizione { get; set;}
    }

    public class Annotazionipreparazionecamere : ZENRELORModel
    {
        private int id;
        private int idannotazioni;
        private int idhousekeppingtabelle;
        private int? quantita;
        private string descrizione;

        public new int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        public int IdAnnotazioni { get => idannotazioni; set { idannotazioni = value; OnPropertyChanged("IdAnnotazioni"); } }
        public int IdHousekeppingtabelle { get => idhousekeppingtabelle; set { idhousekeppingtabelle = value; OnPropertyChanged("IdHousekeppingtabelle"); } }
        public int? Quantita { get => quantita; set { quantita = value; OnPropertyChanged("Quantita"); } }
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
    }

    public class AnnotazioniAccorpabili : Annotazioni
    {
        private bool selezionato;
        public bool Selezionato { get => selezionato; set { selezionato = value; OnPropertyChanged("Selezionato"); } }

        /// <summary>
        /// Copies the given annotation's values through GestioneDB.CopiaProprieta and starts
        /// unselected, so merge candidates can be built from loaded annotations.
        /// </summary>
        public AnnotazioniAccorpabili(Annotazioni elemento)
        {
            GestioneDB.CopiaProprieta(elemento, this);
            Selezionato = false;
        }
    }
}
