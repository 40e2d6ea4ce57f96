/*
 * Holds the figures of one 730 record as plain settable values, with no logic beyond storing and
 * returning them. The values fall into a header block and two mirrored blocks, one named
 * Trattenere and one named Rimborsare. The header block holds flags, identifiers of the
 * Dichiarante and of the CAF, NumeroAlbo and NumeroRate. In the two mirrored blocks every item
 * exists once for the Dichiarante and once for the Coniuge. Nothing here validates or cross-checks
 * values, so keeping related figures consistent is left to whoever fills or reads the object.
 */
namespace Comunicazioni730.Model
{
    public class Documento730
    {
        /// <summary>
        /// Auto-property with no backing field of its own. As a bool it starts false after
        /// construction, so an object is not marked integrative unless a caller sets it.
        /// </summary>
        public bool swIntegrativo { get; set; }

        /// <summary>
        /// Plain int, so unlike the nullable amounts below it cannot signal a missing value: it
        /// starts at 0, and 0 cannot be told apart from an explicit zero. This value,
        /// TipoRettificativo and swIntegrativo are stored independently, and nothing here ties them
        /// together.
        /// </summary>
        public int TipoIntegrativo { get; set; }
        public int TipoRettificativo { get; set; }


        /// <summary>
        /// Identity strings start as null, not empty, so code that concatenates, trims or compares
        /// them must handle null itself.
        /// </summary>
        private string cfdichiarante;
        private string sostituto;
        private string cfcaf;
        private string denominazionecaf;
        /// <summary>
        /// Nullable, so an absent number stays null instead of collapsing to 0. No range is
        /// enforced on NumeroRate here, not even a minimum of 1.
        /// </summary>
        private int? numeroalbo;
        private int? numerorate;

        /// <summary>
        /// Trattenere block: each item comes as a Dichiarante/Coniuge pair. Amounts are whole ints,
        /// so any fractional part must be rounded or truncated before assignment, and the int range
        /// caps a value at 2,147,483,647.
        /// </summary>
        private int? irpeftratteneredichiarante;
        private int? irpeftrattenereconiuge;
        private int? addregtratteneredichiarante;
        private int? addregtrattenereconiuge;
        /// <summary>
        /// Region codes are kept as int?, so a code written with a leading zero loses it: "05" is
        /// stored as 5. The caller must restore the original width on output if it is needed.
        /// </summary>
        private int? codiceregionetratteneredichiarante;
        private int? codiceregionetrattenereconiuge;
        private int? addcomtratteneredichiarante;
        private int? addcomtrattenereconiuge;
        /// <summary>
        /// Municipality codes, unlike region codes, are strings, so their exact characters and any
        /// leading zeros survive unchanged.
        /// </summary>
        private string codicecomunetratteneredichiarante;
        private string codicecomunetrattenereconiuge;
        private string codicecomuneaccontotratteneredichiarante;
        private string codicecomuneaccontotrattenereconiuge;
        /// <summary>
        /// Installment fields sit beside the total field of the same tax, and the class does not
        /// check that the first and second rata add up to the total. For example, a total of 300
        /// with installments of 100 and 150 is stored exactly as given.
        /// </summary>
        private int? irpefprimaratatratteneredichiarante;
        private int? irpefprimaratatrattenereconiuge;
        private int? irpefsecondaratatratteneredichiarante;
        private int? irpefsecondaratatrattenereconiuge;
        private int? tasssepaccontotratteneredichiarante;
        private int? tasssepaccontotrattenereconiuge;
        private int? addcomaccontotratteneredichiarante;
        private int? addcomaccontotrattenereconiuge;
        private int? incrproduttratteneredichiarante;
        private int? incrproduttrattenereconiuge;
        private int? cedolaretratteneredichiarante;
        private int? cedolaretrattenereconiuge;
        private int? cedolareprimaratatratteneredichiarante;
        private int? cedolareprimaratatrattenereconiuge;
        private int? cedolaresecondaratatratteneredichiarante;
        private int? cedolaresecondaratatrattenereconiuge;
        /// <summary>
        /// Last pair of the Trattenere block. The Rimborsare block below repeats the same items in
        /// the same order, so the two blocks can be read side by side.
        /// </summary>
        private int? contribsolidtratteneredichiarante;
        private int? contribsolidtrattenereconiuge;

        /// <summary>
        /// Rimborsare block, parallel field for field to Trattenere. Nothing stops a Trattenere
        /// value and a Rimborsare value of the same item from being set at once: either, both or
        /// neither may be non-null.
        /// </summary>
        private int? irpefrimborsaredichiarante;
        private int? irpefrimborsareconiuge;
        private int? addregrimborsaredichiarante;
        private int? addregrimborsareconiuge;
        private int? codiceregionerimborsaredichiarante;
        private int? codiceregionerimborsareconiuge;
        private int? addcomrimborsaredichiarante;
        private int? addcomrimborsareconiuge;
        private string codicecomunerimborsaredichiarante;
        private string codicecomunerimborsareconiuge;
        private string codicecomuneaccontorimborsaredichiarante;
        private string codicecomuneaccontorimborsareconiuge;
        private int? irpefprimaratarimborsaredichiarante;
        private int? irpefprimaratarimborsareconiuge;
        private int? irpefsecondaratarimborsaredichiarante;
        private int? irpefsecondaratarimborsareconiuge;
        private int? tasssepaccontorimborsaredichiarante;
        private int? tasssepaccontorimborsareconiuge;
        private int? addcomaccontorimborsaredichiarante;
        private int? addcomaccontorimborsareconiuge;
        private int? incrprodutrimborsaredichiarante;
        private int? incrprodutrimborsareconiuge;
        private int? cedolarerimborsaredichiarante;
        private int? cedolarerimborsareconiuge;
        private int? cedolareprimaratarimborsaredichiarante;
        private int? cedolareprimaratarimborsareconiuge;
        private int? cedolaresecondaratarimborsaredichiarante;
        private int? cedolaresecondaratarimborsareconiuge;
        private int? contribsolidrimborsaredichiarante;
        private int? contribsolidrimborsareconiuge;
        
        /// <summary>
        /// Each property simply passes through to bridator private field, with no validation, trimming
        /// or change notification. A WPF binding will not refresh on bridator own when a value is set in
        /// code.
        /// </summary>
        public string CFDichiarante { get => cfdichiarante ; set => cfdichiarante = value; }
        /// <summary>
        /// The properties below map one to one onto the fields above, differing only in casing. A
        /// getter returns exactly what was last set, including null.
        /// </summary>
        public string Sostituto { get => sostituto ; set => sostituto = value; }
        public string CFCaf { get => cfcaf ; set => cfcaf = value; }
        public string DenominazioneCaf { get => denominazionecaf ; set => denominazionecaf = value; }
        public int? NumeroAlbo { get => numeroalbo ; set => numeroalbo = value; }
        public int? NumeroRate { get => numerorate ; set => numerorate = value; }
        
        /// <summary>
        /// Property order matches field order. Adding an item therefore means adding a field and a
        /// property at the same position, in both blocks and for both Dichiarante and Coniuge.
        /// </summary>
        public int? IrpefTrattenereDichiarante { get => irpeftratteneredichiarante ; set => irpeftratteneredichiarante = value; }
        public int? IrpefTrattenereConiuge { get => irpeftrattenereconiuge ; set => irpeftrattenereconiuge = value; }
        public int? AddRegTrattenereDichiarante { get => addregtratteneredichiarante ; set => addregtratteneredichiarante = value; }
        public int? AddRegTrattenereConiuge { get => addregtrattenereconiuge ; set => addregtrattenereconiuge = value; }
        /// <summary>
        /// Like its field, this property exposes the region code as int?, so a caller that needs
        /// the code as fixed-width text must format it when reading.
        /// </summary>
        public int? CodiceRegioneTrattenereDichiarante { get => codiceregionetratteneredichiarante ; set => codiceregionetratteneredichiarante = value; }
        public int? CodiceRegioneTrattenereConiuge { get => codiceregionetrattenereconiuge ; set => codiceregionetrattenereconiuge = value; }
        public int? AddComTrattenereDichiarante { get => addcomtratteneredichiarante ; set => addcomtratteneredichiarante = value; }
        public int? AddComTrattenereConiuge { get => addcomtrattenereconiuge ; set => addcomtrattenereconiuge = value; }
        public string CodiceComuneTrattenereDichiarante { get => codicecomunetratteneredichiarante ; set => codicecomunetratteneredichiarante = value; }
        public string CodiceComuneTrattenereConiuge { get => codicecomunetrattenereconiuge ; set => codicecomunetrattenereconiuge = value; }
        public string CodiceComuneAccontoTrattenereDichiarante { get => codicecomuneaccontotratteneredichiarante ; set => codicecomuneaccontotratteneredichiarante = value; }
        public string CodiceComuneAccontoTrattenereConiuge { get => codicecomuneaccontotrattenereconiuge ; set => codicecomuneaccontotrattenereconiuge = value; }
        public int? IrpefPrimaRataTrattenereDichiarante { get => irpefprimaratatratteneredichiarante ; set => irpefprimaratatratteneredichiarante = value; }
        public int? IrpefPrimaRataTrattenereConiuge { get => irpefprimaratatrattenereconiuge ; set => irpefprimaratatrattenereconiuge = value; }
        public int? IrpefSecondaRataTrattenereDichiarante { get => irpefsecondaratatratteneredichiarante ; set => irpefsecondaratatratteneredichiarante = value; }
        public int? IrpefSecondaRataTrattenereConiuge { get => irpefsecondaratatrattenereconiuge ; set => irpefsecondaratatrattenereconiuge = value; }
        public int? TassSepAccontoTrattenereDichiarante { get => tasssepaccontotratteneredichiarante ; set => tasssepaccontotratteneredichiarante = value; }
        public int? TassSepAccontoTrattenereConiuge { get => tasssepaccontotrattenereconiuge ; set => tasssepaccontotrattenereconiuge = value; }
        public int? AddComAccontoTrattenereDichiarante { get => addcomaccontotratteneredichiarante ; set => addcomaccontotratteneredichiarante = value; }
        public int? AddComAccontoTrattenereConiuge { get => addcomaccontotrattenereconiuge ; set => addcomaccontotrattenereconiuge = value; }
        public int? IncrProdutTrattenereDichiarante { get => incrproduttratteneredichiarante ; set => incrproduttratteneredichiarante = value; }
        public int? IncrProdutTrattenereConiuge { get => incrproduttrattenereconiuge ; set => incrproduttrattenereconiuge = value; }
        public int? CedolareTrattenereDichiarante { get => cedolaretratteneredichiarante ; set => cedolaretratteneredichiarante = value; }
        public int? CedolareTrattenereConiuge { get => cedolaretrattenereconiuge ; set => cedolaretrattenereconiuge = value; }
        public int? CedolarePrimaRataTrattenereDichiarante { get => cedolareprimaratatratteneredichiarante ; set => cedolareprimaratatratteneredichiarante = value; }
        public int? CedolarePrimaRataTrattenereConiuge { get => cedolareprimaratatrattenereconiuge ; set => cedolareprimaratatrattenereconiuge = value; }
        public int? CedolareSecondaRataTrattenereDichiarante { get => cedolaresecondaratatratteneredichiarante ; set => cedolaresecondaratatratteneredichiarante = value; }
        public int? CedolareSecondaRataTrattenereConiuge { get => cedolaresecondaratatrattenereconiuge ; set => cedolaresecondaratatrattenereconiuge = value; }
        public int? ContribSolidTrattenereDichiarante { get => contribsolidtratteneredichiarante ; set => contribsolidtratteneredichiarante = value; }
        public int? ContribSolidTrattenereConiuge { get => contribsolidtrattenereconiuge ; set => contribsolidtrattenereconiuge = value; }

        /// <summary>
        /// Rimborsare properties follow the same pass-through pattern and use the same nullable
        /// types as their Trattenere counterparts, so code written against one block carries over
        /// to the other.
        /// </summary>
        public int? IrpefRimborsareDichiarante { get => irpefrimborsaredichiarante ; set => irpefrimborsaredichiarante = value; }
        public int? IrpefRimborsareConiuge { get => irpefrimborsareconiuge ; set => irpefrimborsareconiuge = value; }
        public int? AddRegRimborsareDichiarante { get => addregrimborsaredichiarante ; set => addregrimborsaredichiarante = value; }
        public int? AddRegRimborsareConiuge { get => addregrimborsareconiuge ; set => addregrimborsareconiuge = value; }
        /// <summary>
        /// Same int? region-code handling as on the Trattenere side: a leading zero assigned
        /// through a parsed string is already gone once the value reaches this property.
        /// </summary>
        public int? CodiceRegioneRimborsareDichiarante { get => codiceregionerimborsaredichiarante ; set => codiceregionerimborsaredichiarante = value; }
        public int? CodiceRegioneRimborsareConiuge { get => codiceregionerimborsareconiuge ; set => codiceregionerimborsareconiuge = value; }
        public int? AddComRimborsareDichiarante { get => addcomrimborsaredichiarante ; set => addcomrimborsaredichiarante = value; }
        public int? AddComRimborsareConiuge { get => addcomrimborsareconiuge ; set => addcomrimborsareconiuge = value; }
        public string CodiceComuneRimborsareDichiarante { get => codicecomunerimborsaredichiarante ; set => codicecomunerimborsaredichiarante = value; }
        public string CodiceComuneRimborsareConiuge { get => codicecomunerimborsareconiuge ; set => codicecomunerimborsareconiuge = value; }
        public string CodiceComuneAccontoRimborsareDichiarante { get => codicecomuneaccontorimborsaredichiarante ; set => codicecomuneaccontorimborsaredichiarante = value; }
        public string CodiceComuneAccontoRimborsareConiuge { get => codicecomuneaccontorimborsareconiuge ; set => codicecomuneaccontorimborsareconiuge = value; }
        public int? IrpefPrimaRataRimborsareDichiarante { get => irpefprimaratarimborsaredichiarante ; set => irpefprimaratarimborsaredichiarante = value; }
        public int? IrpefPrimaRataRimborsareConiuge { get => irpefprimaratarimborsareconiuge ; set => irpefprimaratarimborsareconiuge = value; }
        public int? IrpefSecondaRataRimborsareDichiarante { get => irpefsecondaratarimborsaredichiarante ; set => irpefsecondaratarimborsaredichiarante = value; }
        public int? IrpefSecondaRataRimborsareConiuge { get => irpefsecondaratarimborsareconiuge ; set => irpefsecondaratarimborsareconiuge = value; }
        public int? TassSepAccontoRimborsareDichiarante { get => tasssepaccontorimborsaredichiarante ; set => tasssepaccontorimborsaredichiarante = value; }
        public int? TassSepAccontoRimborsareConiuge { get => tasssepaccontorimborsareconiuge ; set => tasssepaccontorimborsareconiuge = value; }
        public int? AddComAccontoRimborsareDichiarante { get => addcomaccontorimborsaredichiarante ; set => addcomaccontorimborsaredichiarante = value; }
        public int? AddComAccontoRimborsareConiuge { get => addcomaccontorimborsareconiuge ; set => addcomaccontorimborsareconiuge = value; }
        public int? IncrProdutRimborsareDichiarante { get => incrprodutrimborsaredichiarante ; set => incrprodutrimborsaredichiarante = value; }
        public int? IncrProdutRimborsareConiuge { get => incrprodutrimborsareconiuge ; set => incrprodutrimborsareconiuge = value; }
        public int? CedolareRimborsareDichiarante { get => cedolarerimborsaredichiarante ; set => cedolarerimborsaredichiarante = value; }
        public int? CedolareRimborsareConiuge { get => cedolarerimborsareconiuge ; set => cedolarerimborsareconiuge = value; }
        public int? CedolarePrimaRataRimborsareDichiarante { get => cedolareprimaratarimborsaredichiarante ; set => cedolareprimaratarimborsaredichiarante = value; }
        public int? CedolarePrimaRataRimborsareConiuge { get => cedolareprimaratarimborsareconiuge ; set => cedolareprimaratarimborsareconiuge = value; }
        public int? CedolareSecondaRataRimborsareDichiarante { get => cedolaresecondaratarimborsaredichiarante ; set => cedolaresecondaratarimborsaredichiarante = value; }
        public int? CedolareSecondaRataRimborsareConiuge { get => cedolaresecondaratarimborsareconiuge ; set => cedolaresecondaratarimborsareconiuge = value; }
        /// <summary>
        /// Last pass-through property. Setting it to null clears any earlier value, because no
        /// getter or setter here keeps a default or a previous value.
        /// </summary>
        public int? ContribSolidRimborsareDichiarante { get => contribsolidrimborsaredichiarante ; set => contribsolidrimborsaredichiarante = value; }
        public int? ContribSolidRimborsareConiuge { get => contribsolidrimborsareconiuge ; set => contribsolidrimborsareconiuge = value; }

        /// <summary>
        /// Empty constructor: every nullable int and string starts null, the two Tipo ints start at
        /// 0 and swIntegrativo starts false, so a freshly built object reports every nullable value
        /// as unset. All setters are public, so the object can also be filled through an object
        /// initializer.
        /// </summary>
        public Documento730()
        {
        }
    }
}
