using Miteza;
using Xunit;

public class DatenTests
{
    // Der Grenzwertblock geht über Daten.WriteGwDat zum Messgerät und zurück: 348 Byte, Werte unverändert.
    [Fact]
    public void GrenzwerteBlockHinUndZurueck()
    {
        Daten daten = new Daten();
        GwDat gw = daten.GetGwDat();
        byte[] buf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

        Assert.Equal(348, daten.WriteGwDat(ref buf, 3, ref gw, false));
        GwDat zurueck = new GwDat();
        Assert.Equal(348, daten.WriteGwDat(ref buf, 3, ref zurueck, true));

        Assert.Equal(gw, zurueck);
        Assert.Equal(0.3f, zurueck.RSLGwDat.gw_rsl);
        Assert.Equal((ushort)30, zurueck.SysGwDat.gw_sabsch_zeit);
    }
}
