using Libreria;
using System;

namespace GestioneDatabase.Model
{
    //
    // Riepilogo:
    //     Rappresenta l'entità Logical della tabella corrente.
    public class TabelleDB
    {
        /// <summary>
        /// Id della tabella corrente
        /// </summary>
        public int Id { get; set; }

        /// <summary>
        /// Nome della tabella corrente
        /// </summary>
        [LunghezzaMax(50)]
        public string Nome { get; set; }
        /// <summary>
        /// Descrizione della finalità della tabella
        /// </summary>
        [LunghezzaMax(100)]
        public string Descrizione { get; set; }
        /// <summary>
        /// Annotazioni su informazioni aggiuntive per la tabella
        /// </summary>
        [LunghezzaMax(255)]
        public string Annotazioni { get; set; }
        /// <summary>
        /// database dove risiede la tabella
        /// </summary>
        public DBase DataBase { get; set; }

        /// <summary>
        /// Questo campo serve per indicare le tabelle Obsolete
        /// </summary>
        public bool? swObsoleto { get; set; }
        /// <summary>
        /// campo che server per indica la tabella del database selezionato
        /// </summary>
        public bool Selezionato { get; set; }
        /// <summary>
        /// database di appartenenza
        /// </summary>
        public byte IdDbase { get; set; }

        /// <summary>
        /// Every new table starts unselected. Selezionato only marks the table chosen in the
        /// current database view and is separate from the stored description, notes and obsolete
        /// flag. swObsoleto is nullable, so an unset value is distinct from false.
        /// </summary>
        public TabelleDB()
        {
            Selezionato = false;
        }
    }
}
