/*
 * Names four audio codecs, each tied to a fixed numeric code.
 */
namespace Velvavan.Audio
{
    public enum AudioCodec
    {
        PCM = 0x0001,
        ADPCM = 0x0017,
        G711 = 0x0007,
        GSM = 0x0031,
    }
}
