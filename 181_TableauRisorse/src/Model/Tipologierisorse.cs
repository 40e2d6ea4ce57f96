/*
 * Holds one Tipologierisorse record: a key, a Tipo string, a Codice, a description and two flags.
 * Each setter stores the value and calls OnPropertyChanged with the property name. There is no
 * validation indexer, so nothing here requires any field.
 */
using Libreria;

namespace TableauRisorse.Model
{
    public class Tipologierisorse : ZENRELORModel
    {
        private int id;
        private string? tipo;
        private string? codice;
        private string? descrizione;
        private bool swcodicetipo;
        private bool? swobsoleto;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string? Tipo
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        /// <summary>
        /// The setter does not apply ToUpper(true) or LunghezzaMax(10); it stores the code as
        /// given.
        /// </summary>
        [ToUpper(true)]
        [LunghezzaMax(10)]
        public string? Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        [LunghezzaMax(50)]
        public string? Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// A plain bool, unlike swObsoleto, so it always has a value and false is bridator default.
        /// </summary>
        public bool swCodiceTipo
        {
            get => swcodicetipo;
            set
            {
                swcodicetipo = value;
                OnPropertyChanged("swCodiceTipo");
            }
        }

        /// <summary>
        /// swObsoleto is nullable, so null, true and false are three distinct states.
        /// </summary>
        public bool? swObsoleto
        {
            get => swobsoleto;
            set
            {
                swobsoleto = value;
                OnPropertyChanged("swObsoleto");
            }
        }
    }
}
