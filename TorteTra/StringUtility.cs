/*
 * String slicing helpers built on Substring; Mid takes a 1-based start, and positions or lengths
 * outside the string throw ArgumentOutOfRangeException.
 */
using System;

namespace TorteTra
{
    public static class StringUtility
    {
        public static String Left(String param, int length)
        {
            return param.Substring(0, length);
        }

        public static String Right(String param, int length)
        {
            return param.Substring(param.Length - length, length);
        }

        public static String Mid(String param, int startIndex, int length)
        {
            // Example: Mid("abcdef", 2, 3) gives bcd.
            return param.Substring(startIndex - 1, length);
        }

        public static String Mid(String param, int startIndex)
        {
            return param.Substring(startIndex - 1);
        }

    }
}
