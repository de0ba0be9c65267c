// Stand-in for the barcode scanner / PC link on COM2 (not the real device): when told to (command "scan <ident>"),
// it sends the ident as one line framed STX ident CR LF, the form SeriellerScanerPort / SeriellerPcPort read.
namespace Devices
{
    public class Scanner
    {
        Anschluss com;

        public Scanner(Anschluss com) { this.com = com; }

        public void Scanne(string ident) { com.Sende("\x02" + ident + "\r\n"); }
    }
}
