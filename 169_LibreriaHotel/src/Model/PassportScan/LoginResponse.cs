/*
 * Login reply shape: a success flag and a LoginResponseData holding access_token, expires_in,
 * is_admin and the current and available accounts.
 */
namespace LibreriaHotel.Model.PassportScan
{
    public class LoginResponseData
    {
        public string access_token { get; set; }
        public bool is_admin { get; set; }
        public int expires_in { get; set; }
        public string current_account { get; set; }
        public string[] accounts { get; set; }
    }

    public class LoginResponse
    {
        public bool success { get; set; }
        /// <summary>
        /// data is a reference type, so it stays null unless filled; check it before reading
        /// access_token.
        /// </summary>
        public LoginResponseData data { get; set; }
    }

}
