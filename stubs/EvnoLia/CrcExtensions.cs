// Stand-in for the maker's EvnoLia.Security.Cryptography.Extensions library: ToFormattedCrc, a CRC-32 of a string to show to people.
using System.Text;

namespace EvnoLia.Security.Cryptography.Extensions
{
    public static class CrcExtensions
    {
        /// <summary>
        /// CRC-32 (IEEE) of the string's UTF-8 bytes as two groups of four hex digits, e.g. "CBF4-3926" for "123456789".
        /// </summary>
        public static string ToFormattedCrc(this string value)
        {
            uint crc = 0xFFFFFFFF;
            foreach (var b in Encoding.UTF8.GetBytes(value))
            {
                crc ^= b;
                for (var bit = 0; bit < 8; bit++)
                    crc = (crc & 1) != 0 ? (crc >> 1) ^ 0xEDB88320u : crc >> 1;
            }
            var hex = (~crc).ToString("X8");
            return hex.Substring(0, 4) + "-" + hex.Substring(4);
        }
    }
}
