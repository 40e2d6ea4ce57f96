using Libreria;
using System;

namespace GestioneDatabase.Model
{
    /// <summary>
    /// Riepiloga i dati per la tabella Campi
    /// </summary>
    /// <remarks>
    /// Questa classe è stata creata per gestire i campi fisici o logici che compongono il
    /// database o una tabella con l'associazione di dati per completare l'anagrafica.
    /// </remarks>
    public class Campi : ZENRELORModel
    {
        #region Private field

        /// <summary>
        /// Backing fields exist only for properties that raise change notifications. The other
        /// properties are plain auto-properties and notify nothing.
        /// </summary>
        private string fk;
        private string nome;
        private int idtipicampi;
        private string lunghezza;
        #endregion

        #region Public Property

        /// <summary>
        /// Associa un Id ai campi della tabella
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Associa un Id delle tabelle del database
        /// </summary>
        public int IdTabella { get; set; }
        /// <summary>
        /// Descrizione presente nella tabella della collezione TabelleDB
        /// </summary>
        public string DescrizTabella { get; set; }
        /// <summary>
        /// Descrizione presente nella tabella dei TipiCampi
        /// </summary>
        public string DescrizTipiCampi { get; set; }
        /// <summary>
        /// Numera le righe dei campi di una tabella
        /// </summary>
        public Int16 Progressivo { get; set; }
        /// <summary>
        /// Descrizione della tipologia di campo
        /// </summary>
        public int IdTipiCampi
        {
            get { return idtipicampi; }
            set
            {
                // Notification is raised only when the value really changes. Assigning the same
                // value again stays silent, which avoids redundant refreshes of bound views.
                if (value != idtipicampi)
                {
                    idtipicampi = value;
                    // OnPropertyChanged comes from ZENRELORModel and is called without an argument, so
                    // the property name is expected to be filled in by the caller-member
                    // mechanism.
                    OnPropertyChanged();
                }
            }
        }
        /// <summary>
        /// Nome del campo
        /// </summary>
        public string Nome
        {
            get { return nome; }
            set
            {
                // Strings are compared by value here. Setting null over null, or the same text
                // again, raises nothing.
                if (value != nome)
                {
                    nome = value;
                    OnPropertyChanged();
                }
            }
        }
        /// <summary>
        /// IsNull = Campo non può essere Null
        /// </summary>
        public Boolean? Isnull { get; set; }
        /// <summary>
        /// Pk = chiave primaria
        /// </summary>
        public Boolean? PK { get; set; }
        /// <summary>
        /// Auto = Autoincrementale
        /// </summary>
        /// <remarks>
        /// Il campo deve essere di tipo INT primarykey
        /// </remarks>
        public Boolean? Auto { get; set; }

        /// <summary>
        /// Lunghezza del campo
        /// </summary>
        public string Lunghezza
        {
            // Length is kept as text rather than a number, so values that are not strictly numeric
            // can be stored. The print row form treats it the same way.
            get { return lunghezza; }
            set
            {
                if (value != lunghezza)
                {
                    lunghezza = value;
                    OnPropertyChanged();
                }
            }
        }
        /// <summary>
        /// Usata per l'annotazioni del campo
        /// </summary>
        public string Annotazioni { get; set; }
        /// <summary>
        /// Stampa in maiuscolo
        /// </summary>
        public Boolean? ToUpper { get; set; }
        /// <summary>
        /// FK (forerign key)  = chiave esterna
        /// </summary>
        public string FK
        {
            // FK holds the foreign key as free text. NomeFk is a separate plain property and is
            // not kept in step with it.
            get { return fk; }
            set
            {
                if (value != fk)
                {
                    fk = value;
                    OnPropertyChanged();
                }
            }
        }

        /// <summary>
        /// Zero fill applies only where the field type's AbilitaRiempiConZeri allows it. Nothing in
        /// this class enforces that rule.
        /// </summary>
        public Boolean? RiempiConZeri { get; set; }

        public string NomeFk { get; set; }
        /// <summary>
        /// Obsoleto = desueto, vecchio, va tolto, c'è uno più adeguato
        /// </summary>
        public Boolean? swObsoleto { get; set; }
        #endregion
    }
}
