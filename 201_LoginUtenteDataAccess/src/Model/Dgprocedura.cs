namespace LoginUtente.Model
{
    /// <summary>
    /// Regole della password fissate nei dati della procedura (0 = regola non richiesta).
    /// </summary>
    public class Dgprocedura
    {
        public byte? LunghezzaMinimaPassword { get; set; }
        public byte? PasswordLettereMaiuscole { get; set; }
        public byte? PasswordLettereMinuscole { get; set; }
        public byte? PasswordNumeri { get; set; }
        public byte? PasswordCaratteriSpeciali { get; set; }
        public byte? PasswordMinimoRegole { get; set; }
    }
}
