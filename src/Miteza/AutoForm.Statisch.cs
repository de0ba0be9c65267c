/*
 * Declares static fields of the partial AutoForm class, so each value is shared by every AutoForm
 * instance instead of being kept per form.
 */
using System.Windows.Forms;
using Point = System.Drawing.Point;
using Size = System.Drawing.Size;
using System.Drawing;

namespace Miteza
{
    public partial class AutoForm : Form
    {
        private static string key_eing_str = "";
        public static string akt_ident_nr = null;
        public static bool change_db_daten = false;
        public static bool db_neu_eingelesen = false;
    }
}
