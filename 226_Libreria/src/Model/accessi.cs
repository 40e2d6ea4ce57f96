using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella sistema - Login accessi utente
    /// </summary>
    public class accessi
    {
        /// <summary>
        /// ID Tabella Codice login
        /// </summary>
        public string Id { get; set; }
        /// <summary>
        /// Ultima Data accesso utente
        /// </summary>
        public DateTime UltimoAccesso { get; set; }
        /// <summary>
        /// Nominativo utente
        /// </summary>
        public string Utente { get; set; }
        /// <summary>
        /// Percorso per le copie cortesia
        /// </summary>
        public string PercorsoCopie { get; set; }
        /// <summary>
        /// Deposito di default
        /// </summary>
        public int? IdDepositoPredefinito { get; set; }
        /// <summary>
        /// Scanner in uso
        /// </summary>
        public string NomeScanner { get; set; }
        /// <summary>
        /// Documento di default per la vendita al banco
        /// </summary>
        public string DocumentoVenditaBanco { get; set; }
        /// <summary>
        /// Documento fiscale di default per la vendita al banco
        /// </summary>
        public string DocumentoVenditaBancoFt { get; set; }
        /// <summary>
        /// [SWTASTIERA] Indica se utilizzare o meno la tastiera virtuale
        /// </summary>
        public bool? swTastiera { get; set; }
        /// <summary>
        /// Identifica la licenza di uso del programma
        /// </summary>
        public int? LicenzaUso { get; set; }
        /// <summary>
        /// Chiave primaria sostitutiva della chiave Id
        /// </summary>
        [Key]
        public int IdPrimario { get; set; }

    }
}
