/*
 * Static fields shared by every SetupForm instance: a string, an identifier and two database
 * flags.
 */
using System.Data.SqlServerCe;
using System.Windows.Forms;

namespace Miteza
{
    public partial class SetupForm : Form
    {
        static string key_eing_str = "";

        public static string akt_ident_nr = null;

        public static bool change_db_daten = false;
        public static bool db_neu_eingelesen = false;
    }
}
