/*
 * Three plain data types are declared here. Numerazioni holds a current Valore for each Tipo and
 * Chiave, with optional Prefisso, NumeroCifre and Suffisso. DocumentiNumerazioni is one document
 * row carrying its Numero, its IdNumeratoreDocumenti and its dates. ListaErroriNumerazione wraps a
 * single text Rigo.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace MovimentiMagazzino.Model
{
    public class Numerazioni
    {
        public int Id { get; set; }

        public string Tipo { get; set; }

        public string Chiave { get; set; }

        public int Valore { get; set; }

        public string? Prefisso { get; set; }

        /// <summary>
        /// A nullable byte, so the digit count, when set, lies between 0 and 255.
        /// </summary>
        public byte? NumeroCifre { get; set; }

        public string Suffisso { get; set; }

        public short? NumeroAlternativo { get; set; }
    }

    public class DocumentiNumerazioni
    {

        public int Id { get; set; }

        public int IdDocumentoMagazzino { get; set; }

        public string CodiceDocumento { get; set; }

        public DateTime DataDocumento { get; set; }

        public string NumeroDocumento { get; set; }

        public DateTime DataConsegnaMerce { get; set; }

        public int Numero { get; set; }

        public int IdNumeratoreDocumenti { get; set; }

        /// <summary>
        /// Nullable, so a document row may have no linked IdPrimaNota.
        /// </summary>
        public int? IdPrimaNota { get; set; }

        public string RagionprineVane { get; set; }
    }

    public class ListaErroriNumerazione
    {
        public string Rigo { get; set; }
    }
}
