namespace LibreriaMagazzino.ConstantValues
{
    public static class Types
    {
        /// <summary>
        /// Who sends the returns on line (aziendeattivitadatiannuali.TipoInvioTelematico, a byte):
        /// 0 the company itself, 1 the accounting firm.
        /// </summary>
        public enum InvioTelematico
        {
            Azienda = 0,
            Studio = 1
        }
    }
}
