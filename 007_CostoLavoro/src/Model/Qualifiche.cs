/*
 * Describes a job qualification: code, description, insurance qualification, a nullable flag and
 * four nullable contribution or exemption figures. The first five properties wrap backing fields
 * and call the inherited OnPropertyChanged after each store, so listeners read the new value. The
 * remaining four are plain auto-properties.
 */
using Libreria;
using System.ComponentModel.DataAnnotations.Schema;
using System.ComponentModel.DataAnnotations;

namespace CostoLavoro.Model
{
    public class Qualifiche : ZENRELORModel
    {
        private int id;
        private string codice;
        private string? descrizione;
        /// <summary>
        /// This backing field is public, so assigning it directly skips the QualificaAssicurativa
        /// change notification.
        /// </summary>
        public string qualificaassicurativa;
        private bool? swversamentomarche;
        public int Id
        {
            set
            {
                id = value;
                // The notified name is a string literal, so renaming a property also means editing
                // its literal, or listeners stop matching it.
                OnPropertyChanged("Id");
            }
            get
            {
                return id;
            }
        }
        public string Codice
        {
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
            get
            {
                return codice;
            }
        }
        public string Descrizione
        {
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
            get
            {
                return descrizione;
            }
        }

        public string QualificaAssicurativa
        {
            set
            {
                qualificaassicurativa = value;
                OnPropertyChanged("QualificaAssicurativa");
            }
            get
            {
                return qualificaassicurativa;
            }
        }

        /// <summary>
        /// The literal on the notify line keeps the lowercase "sw" prefix, matching this property's
        /// exact name.
        /// </summary>
        public bool? swVersamentoMarche
        {
            set
            {
                swversamentomarche = value;
                OnPropertyChanged("swVersamentoMarche");
            }
            get
            {
                return swversamentomarche;
            }
        }

        
        /// <summary>
        /// These four auto-properties raise no change notification, so a bound view sees no update
        /// when they are set.
        /// </summary>
        public decimal? ContributiDipendente { get; set; }
        public decimal? ContributiTotali { get; set; }
        public decimal? PercentualeEsenzioneInail { get; set; }
        public decimal? PercentualeEsenzioneInps { get; set; }

    }
}
