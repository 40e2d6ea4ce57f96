/*
 * Holds one employee's attendance data as plain get/set properties over private backing fields,
 * plus a sequence of DipendentiOreGiorno variants. Only AddDipendentiOreGiorno does any work: it
 * grows that sequence by copying it into a new list and assigning the list back.
 * DipendentiVarianti must be assigned before that method is called.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Libreria;


namespace Presenze.Model
{
    /// <summary>
    /// An employee as used for attendance: the employment relationship, bridator dates and bridator
    /// daily-hours variants.
    /// </summary>
    public class Dipendenti
    {
        private int idrapporto;
        private String codicefiscale;
        private String nome;
        private DateTime dataassunzione;
        /// <summary>
        /// Nullable, unlike the other dates, so a relationship can be stored with no value here.
        /// </summary>
        private DateTime? datalicenziamento;
        private DateTime datainizio;
        private DateTime datafine;
        private int matricola;
        /// <summary>
        /// These three fields are nullable, so callers must check HasValue before reading the
        /// value.
        /// </summary>
        private int? identificativopresenze;
        private int? progressivoassunzione;
        private byte? tipopresenze;
        /// <summary>
        /// Keeps whatever sequence is assigned, which is not necessarily a list.
        /// </summary>
        private IEnumerable<DipendentiOreGiorno> dipendentivarianti;
        
        public int IdRapporto
        {
            get { return this.idrapporto; }
            set { this.idrapporto = value; }
        }
        public string CodiceFiscale
        {
            get { return this.codicefiscale; }
            set { this.codicefiscale = value; }
        }
        public string Nome
        {
            get { return this.nome; }
            set { this.nome = value; }
        }
        public DateTime DataAssunzione
        {
            get { return this.dataassunzione; }
            set { this.dataassunzione = value; }
        }
        public DateTime? DataLicenziamento
        {
            get { return this.datalicenziamento; }
            set { this.datalicenziamento = value; }
        }
        public DateTime DataInizio
        {
            get { return this.datainizio; }
            set { this.datainizio = value; }
        }
        public DateTime DataFine
        {
            get { return this.datafine; }
            set { this.datafine = value; }
        }
        public int Matricola
        {
            get { return this.matricola; }
            set { this.matricola = value; }
        }
        public int? IdentificativoPresenze
        {
            get { return this.identificativopresenze; }
            set { this.identificativopresenze = value; }
        }
        public int? ProgressivoAssunzione
        {
            get { return this.progressivoassunzione; }
            set { this.progressivoassunzione = value; }
        }
        [CifreIntere(1)]
        public byte? TipoPresenze
        {
            get { return this.tipopresenze; }
            set { this.tipopresenze = value; }
        }
        public IEnumerable<DipendentiOreGiorno> DipendentiVarianti
        { 
            get { return this.dipendentivarianti; }
            set { this.dipendentivarianti = value; }
        }

        /// <summary>
        /// Adds dip to DipendentiVarianti. The current sequence is copied with ToList, so the
        /// previously assigned sequence object itself is never modified. A null DipendentiVarianti
        /// makes ToList throw ArgumentNullException.
        /// </summary>
        public void AddDipendentiOreGiorno(DipendentiOreGiorno dip)
        {
            List<DipendentiOreGiorno> lista = DipendentiVarianti.ToList();
            lista.Add(dip);
            // Replaces the property with the new list, so earlier references to the old sequence
            // do not see the added item.
            DipendentiVarianti = lista;
        }
        /// <summary>
        /// Auto-property with no backing field; it defaults to false.
        /// </summary>
        public bool swControlloDoppiaBustaMese { get; set; }
    }
}
