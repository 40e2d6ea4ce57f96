/*
 * These are fixed integer ids shared by the stored module rows and the label-building code. The
 * number in each constant's name equals its value, so changing a value breaks the match with the
 * rows already stored.
 */
namespace LibreriaStampe
{
    /// <summary>
    /// The bookmark ids (IdSegnalibro of the module detail rows) of the fields a label module
    /// places; each name carries its id.
    /// </summary>
    public static class WPFControlModuloStampa
    {
        public const int Tipologia342Barcode = 342;
        public const int Tipologia343Articolo = 343;
        public const int Tipologia344Descrizione = 344;
        public const int Tipologia346Descrizione2 = 346;
        public const int Tipologia347PrezzoVendita = 347;
        public const int Tipologia351PrezzoAcquisto = 351;
        public const int Tipologia352PrezzoAcquistoCodifica = 352;
        public const int Tipologia353Produttore = 353;
        public const int Tipologia354Catalogo = 354;
        public const int Tipologia356Lire = 356;
        /// <summary>
        /// Fields that share a name, such as 366 and 377 or 344 and 383, have separate ids and are
        /// not interchangeable.
        /// </summary>
        public const int Tipologia366RagionprineVane = 366;
        public const int Tipologia368Indirizzo = 368;
        public const int Tipologia369Localita = 369;
        public const int Tipologia376ScarticoMagazzino = 376;
        public const int Tipologia377RagionprineVane = 377;
        public const int Tipologia378Data = 378;
        public const int Tipologia379NumeroDocumento = 379;
        public const int Tipologia381BarcodeSK = 381;
        public const int Tipologia383Descrizione = 383;
        public const int Tipologia384Descrizione2 = 384;
        public const int Tipologia385Scadenza = 385;
        public const int Tipologia386Lotto = 386;
        public const int Tipologia412PrezzoNoIva = 412;
        public const int Tipologia413CoefficienteCarico = 413;
        public const int Tipologia414CodiceIva = 414;
        public const int Tipologia415Immagine = 415;
        public const int Tipologia417Logo = 417;
    }
}
