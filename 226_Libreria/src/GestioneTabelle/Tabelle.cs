/*
 * Holds one table row as an entity with a code and a description; every setter stores the value
 * and then calls OnPropertyChanged with the property's name. Entity Framework attributes map
 * IdTabella to a smallint column named IdTipiTabelle and leave Selezionato out of the mapping.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.GestioneTabelle
{
    public class Tabelle : ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;
        private int idtabella;
        private string sottotipo;
        private bool selezionato;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                // The string passed must match the property name exactly, or listeners bound to Id
                // get no notice of the change.
                OnPropertyChanged("Id");
            }
        }
        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        /// <summary>
        /// The property is int but the column is smallint, so stored values must fall within -32768
        /// to 32767.
        /// </summary>
        [Column("IdTipiTabelle", TypeName = "smallint")]
        public int IdTabella
        {
            get
            {
                return idtabella;
            }
            set
            {
                idtabella = value;
                OnPropertyChanged("IdTabella");
            }
        }
        public string Sottotipo
        {
            get
            {
                return sottotipo;
            }
            set
            {
                sottotipo = value;
                OnPropertyChanged("Sottotipo");
            }
        }
        /// <summary>
        /// Selection flag kept only in memory and never read from or written to the table.
        /// </summary>
        [NotMapped]
        public bool Selezionato
        {
            get
            {
                return selezionato;
            }
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        /// <summary>
        /// Gli id delle tabelle, chiamati da Tabelle (vedi TipoTabella).
        /// </summary>
        public abstract class TipoTab : TipoTabella { }
    }
}
