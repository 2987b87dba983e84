/*
 * Converts between byte arrays, space-separated uppercase hex text, integers in other bases and
 * printable text, for MainForm's frame builder and converter tab. Most string entry points first
 * pass their input through FiltHexString, which keeps only hex digits and uppercases them, and
 * then cut the result into two-digit pairs. BytesToHexString is the common renderer and puts one
 * space between bytes. TenToHex and HexToTen treat an array as a list of base-16 digits, one digit
 * per element. All members are static and share no state, so they can be called in any order.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace @lock
{
    class FormatConvert
    {
		#region //文本转换：字符串与字符数组的测试函数
		//方法简述：任意非定长字符串测试函数，由二进制端滤除非16进制字符、将ASCII转16进制字符串
		public static string StringToHexString(string stringAscii)
		{
			// Because the input is filtered and then rendered again, the result is the normalised
			// hex of the input, not an encoding of its characters: "a1-b2" becomes "A1 B2".
			string stringAfter = FiltHexString(stringAscii); // 过滤非16进制字符
			// Sized for whole pairs only, so with an odd digit count the last digit has no slot.
			byte[] bufferHex = new byte[stringAfter.Length / 2];
			try
			{
				// For an odd count, the last Substring(i, 2) runs past the end and throws. The
				// empty catch ends the loop, so "AB1" yields "AB".
				for (int i = 0; i < stringAfter.Length; i = i + 2)
				{
					bufferHex[i / 2] = Convert.ToByte(stringAfter.Substring(i, 2), 16);
				}
			}
			catch (Exception)
			{
			}
			return BytesToHexString(bufferHex);
		}
		//方法简述：任意非定长字符串测试函数，滤除非16进制字符、将16进制字符串转ASCII
		public static string HexStringToString(string hexString)
		{
		    // Filters the input to hex pairs, then shows each byte as a character or an escape:
		    // "48 69 0a" gives "Hi[\x0A]".
		    return BytesToString(HexStringToBytes(hexString));
		}
		//方法简述：十进制数字字符串转十六进制字符串
		public static string DecStringToHexString(string string1)
		{
		    // The decimal text must parse as an int, or Convert.ToInt32 throws. The number is then
		    // split into one byte per hex digit, so "255" gives "0F 0F", and "0" or any negative
		    // number gives an empty string.
		    return BytesToHexString(TenToHex(Convert.ToInt32(string1)));
		}
		#endregion

		#region //模块化核心一层：二进制字节数组与二进制字符串的转换
		//方法简述：二进制字节数组^二进制字符串  
		public static string BytesToHexString(byte[] bData)
		{
			return BytesToHexString(bData, 0, bData.Length);
		}
		//方法简述：二进制字节数组<二进制字符串
		public static string BytesToHexString(byte[] bData, int length)
		{
			return BytesToHexString(bData, 0, length);
		}
		//方法简述：二进制字节数组<二进制字符串
		public static string BytesToHexString(byte[] bData, int startIndex, int length)
		{
			string hexString = "";
			// Renders bytes startIndex to startIndex+length-1. A length of 0 returns an empty
			// string.
			for (int i = startIndex; i < startIndex+length; i++)
			{
				// Only the last byte gets no trailing space, so {0x01, 0xAB} renders as "01 AB".
				switch (i == startIndex+length - 1)
				{
					case false://2022/04/14将最终字符串后的空格去掉
				        hexString += bData[i].ToString("X2") + " ";
				        break;
					case true:
						hexString += bData[i].ToString("X2");
						break;
				}
			}
			return hexString;
		}

		//方法简述：二进制字符串>过滤非16进制字符串>二进制字节数组
		public static byte[] HexStringToBytes(string hexString)
		{
			hexString = FiltHexString(hexString);
			// Length / 2 drops an odd final digit: "1 2 3" filters to "123" and yields the single
			// byte 0x12.
			byte[] bData = new byte[hexString.Length / 2];
			for (int i = 0; i < hexString.Length / 2; i++)
			{
				bData[i] = Convert.ToByte(hexString.Substring(i * 2, 2), 16);
			}
			return bData;
		}
	    //方法简述：二进制字节数组>字符串，可显示字符直接输出，其余字符以[\x..]形式输出
	    //2023-03-18修改字符串串型改进代码
	    public static string BytesToString(byte[] bData)
	    {
		    string s = "";
		    for (int i = 0; i < bData.Length; i ++)
		    {
		        // Bytes 32 through 127 inclusive are appended as characters. Everything else,
		        // including 0x0D and bytes above 127, becomes an escape such as [\x0D].
		        if (bData[i] >= 32 && bData[i] <= 127)
		        {  
		            s += (Convert.ToChar(bData[i])).ToString();
		        }
		        else
		        {
		            s += "[\\x" + bData[i].ToString("X2") + "]" ;
		        }
		    }
		    return s;
	    }
		#endregion
		#region //模块化核心二层【基于核心一层逻辑深入】：二进制字符串与整形数据的转换、整形数据与整型字符串的转换
		//方法简述：由二进制字符串>整形数据
		public static int HexStringToInt(string hexString)
		{
			// Spaces and other non-hex characters are removed first. Up to eight digits fit, and
			// "FF FF FF FF" parses as -1 because Convert.ToInt32 reads base-16 text as a 32-bit
			// two's-complement pattern.
			hexString = FiltHexString(hexString);
			return Convert.ToInt32(hexString, 16);
		}
		//方法简述：由二进制字符串>整型字符串
		public static string HexStringToString(string hexString, int toBase)
		{
            // Unlike the one-argument overload, this does not filter, so spaces make
            // Convert.ToInt32 throw. toBase must be 2, 8, 10 or 16.
            return Convert.ToString(Convert.ToInt32(hexString, 16), toBase);
		}
		//方法简述：整数：整型数据>二进制数据
		public static byte[] IntToBytes(int value)
		{
			// Returns four bytes in the machine's byte order (see BitConverter.IsLittleEndian).
			return BitConverter.GetBytes(value);
		}
		//方法简述：整形数据<二进制字符串
		public static string BytesToHexString(byte value, int fromBase)
		{
            // The byte's decimal digits are read again in fromBase. Value 10 with fromBase 16
            // reads "10" as 16 and returns "10", while fromBase 10 returns "0A". Digits invalid in
            // fromBase, such as 9 with base 8, throw.
            int buffer = Convert.ToInt32(Convert.ToString(value, 10), fromBase); //换基底
            return buffer.ToString("X2");
		}
		//方法简述：整数<整型字符串(10进制或16进制)
		public static string StringToString(string numberString, int fromBase)
		{
            // Parses numberString in fromBase and returns at least two uppercase hex digits:
            // ("255", 10) gives "FF".
            return Convert.ToInt32(numberString, fromBase).ToString("X2");
		}
		//方法简述：整形数据>整型字符串
		public static string IntToString(int number, int toBase)
		{
			return Convert.ToString(number, toBase);
		}
		//方法简述：整形数据<整型字符串
		public static int StringToInt(string s)
		{
			// Throws on empty or non-numeric text. Its caller in MainForm checks every part with
			// int.TryParse first.
			return int.Parse(s);
		}
		#endregion
		#region //数据滤与测
        //方法简述：滤除非16进制字符串
        public static string FiltHexString(string s)
        {
            string s1 = "";
            foreach (char c in s)
            {
                // Lowercase a–f become uppercase by subtracting 32, and any other character is
                // dropped, so "0x1f" yields "01F".
                if (c >= '0' && c <= '9') s1 += c;
                else if (c >= 'a' && c <= 'f') s1 += Convert.ToString((char)(c - 32));
                else if (c >= 'A' && c <= 'F') s1 += c;
            }
            return s1;
        }
        //方法简述：滤除非10进制字符串
        public static string FiltDecString(string s)
        {
            string s1 = "";
            foreach (char c in s)
            {
                // Signs, spaces and decimal points are dropped, so "-1.5" yields "15".
                if (c >= '0' && c <= '9') s1 += c;
            }
            return s1;
        }
		#endregion
        #region //模块化核心三层：十进制整数与十六进制字节数组的转换
        //方法简述：出现错误的警报函数
        public static void Message(char c)
        {
            throw new Exception(c.ToString() + "：node index error!");
        }
        //方法简述：十进制整数转十六进制字节数组
        public static byte[] TenToHex(int iT)
        {
            List<byte> tlist1 = new List<byte>();
            while (iT > 0)
            {
                // Collects base-16 digits least significant first. A zero or negative input never
                // enters the loop and yields an empty array.
                tlist1.Add((byte)(iT - iT / 16 * 16));//只能得到后几位
                iT /= 16;
            }
            List<byte> tlist2 = new List<byte>();
            // Reverses the digits into most-significant-first order: 300 gives 12, 2, 1 and
            // returns {1, 2, 12}.
            for (int i = tlist1.Count() - 1; i > -1; i--)
            {
                tlist2.Add(tlist1[i]);
            }
            return tlist2.ToArray();
        }
        //方法简述：十六进制字节数组转十进制整数
        public static int HexToTen(byte[] bT)
        {
            int i_node;
            int i1 = 0;
            for (int i = 0; i < bT.Length; i++)
            {
                // Only the low four bits of each element count, and the caller's array is changed
                // in place.
                bT[i] = (byte)(bT[i] % 16);//约分阈值使得0<bT[i]<=15
                i_node = Convert.ToInt32(Convert.ToString(bT[i], 16), 16);
                // Horner step: {1, 2, 12} accumulates 1, 18, 300.
                i1 = i1 * 16 + i_node;
            }
            return i1;
        }
        #endregion
    }
}
