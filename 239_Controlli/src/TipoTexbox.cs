namespace Controlli
{
    /// <summary>
    /// Kind of value that a Controlli.TextBox (and the InputBox built on it) accepts and returns.
    /// </summary>
    public enum TipoTexbox
    {
        Standard,
        Intero,
        Decimale,
        Byte,
        Short,
        Data,
        Ora,
        /// <summary>Plain text, the same as Standard.</summary>
        Normale = Standard,
        /// <summary>Plain text, the same as Standard.</summary>
        Testo = Standard,
        /// <summary>Plain text, the same as Standard.</summary>
        TestoLibero = Standard,
        /// <summary>A password typed as plain text (the value is read from ValoreStringa), the same as Standard.</summary>
        Password = Standard,
        /// <summary>Text shown in clear as it is typed, the same as Standard.</summary>
        Chiaro = Standard,
        /// <summary>Plain text, the same as Standard.</summary>
        Text = Standard,
        /// <summary>A whole number, the same as Intero.</summary>
        Numerico = Intero,
        /// <summary>A whole number, the same as Intero.</summary>
        Integer = Intero,
        /// <summary>A whole number, the same as Intero.</summary>
        Numero = Intero,
        /// <summary>A whole number, the same as Intero.</summary>
        NUMERO = Intero,
        /// <summary>A positive whole number (a code), the same as Intero.</summary>
        IntegerPositivo = Intero,
        /// <summary>Letters typed as plain text, the same as Standard.</summary>
        Alfabetico = Standard,
        /// <summary>A whole number (a year), the same as Intero.</summary>
        IntBio = Intero,
        /// <summary>Plain text, the same as Standard.</summary>
        InputString = Standard,
        /// <summary>Short plain text (its length is the box's maximum), the same as Standard.</summary>
        TestoBreve = Standard,
        /// <summary>An amount of money, the same as Decimale.</summary>
        Valuta = Decimale,
        /// <summary>A decimal number, the same as Decimale.</summary>
        DECIMALE = Decimale,
        /// <summary>Plain text, the same as Standard.</summary>
        Stringa = Standard,
        /// <summary>A warehouse code (an article's code or barcode), typed as plain text, the same as Standard.</summary>
        VCodiceMagazzino = Standard,
        /// <summary>Plain text, the same as Standard.</summary>
        TestoNoDecimal = Standard,
        /// <summary>Longer plain text (a note), the same as Standard.</summary>
        memo = Standard,
        /// <summary>Plain text, the same as Standard.</summary>
        NormalText = Standard,
        /// <summary>A whole number, the same as Intero.</summary>
        NumeroIntero = Intero,
        /// <summary>A date, the same as Data.</summary>
        PickDate = Data,
        /// <summary>A whole number of zero or more (a count of pieces), the same as Intero.</summary>
        IntPositivo = Intero,
        /// <summary>A whole number (a year), the same as Intero.</summary>
        Interi = Intero,
        /// <summary>A whole number (a short code), the same as Intero.</summary>
        K4 = Intero,
        /// <summary>Text in capitals (a tax code), taken as plain text, the same as Standard.</summary>
        StringaMaiuscola = Standard,
        /// <summary>A date, the same as Data.</summary>
        date = Data,
        /// <summary>A whole number (a short code), the same as Intero.</summary>
        Int = Intero,
        /// <summary>A whole number, the same as Intero.</summary>
        Numerica = Intero,
        /// <summary>A decimal number (a credit difference), the same as Decimale.</summary>
        DecimaleSEIvalore = Decimale,
        /// <summary>Variable-length text (its length is the box's maximum), the same as Standard.</summary>
        TY_VarChar = Standard,
        /// <summary>A whole number (a licence number), the same as Intero.</summary>
        IntegerBox = Intero
    }
}
