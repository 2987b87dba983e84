/*
 * Byte helpers for frames: an 8-bit additive checksum, appended to test-tab frames, and an 8-bit
 * right rotation.
 */
namespace @lock
{
    class MyCheck
    {
        //方法介绍：8位求和校验
        public static byte SumCheck8(byte[] Buf, int length)
        {
            byte checkout = 0;
            for (int i = 0; i < length; i++)
            {
                // Byte addition wraps modulo 256: F0 plus 20 gives 10.
                checkout += Buf[i];
            }
            return checkout;
        }
        //方法介绍：8位循环右移
        public static byte Move8(byte digit, int step)
        {
            // Rotates right by step (0 to 8): 0x01 rotated by 1 gives 0x80.
            return (byte)(((digit >> step) | (digit << (8 - step))) & 0xff);
        }
    }
}
