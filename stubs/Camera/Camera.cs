// Stand-in for the camera on the far end of the program's serial line (see ../shared/ref/protocol.md).
// Reads the program's 19-byte frames (STX .. ETX CRChi CRClo, then LF) and the start-up ENQ, prints each
// one, keeps the last value of every setting, and answers each read request (31 45 page) with one reply.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

static class Camera
{
    static readonly Dictionary<int, byte> values = new Dictionary<int, byte>();
    static byte[] text, blc, tec;

    static int Key(int cmd, int sub = 0, int extra = 0) { return cmd << 16 | sub << 8 | extra; }
    static byte Get(int cmd, int sub = 0, int extra = 0) { byte b; return values.TryGetValue(Key(cmd, sub, extra), out b) ? b : (byte)0; }

    static void Reset()
    {
        values.Clear();
        text = Enumerable.Repeat((byte)0x10, 12).ToArray();
        blc = new byte[6];
        tec = new byte[6];
    }

    // CRC-16/ARC (poly 0x8005 reflected, init 0, xorout 0) over wire bytes 1..16.
    static int Crc(byte[] f)
    {
        int crc = 0;
        for (int i = 1; i <= 16; i++)
        {
            crc ^= f[i];
            for (int b = 0; b < 8; b++) crc = (crc & 1) != 0 ? crc >> 1 ^ 0xA001 : crc >> 1;
        }
        return crc;
    }

    static void Keep(byte[] f)
    {
        int cmd = f[2], sub = f[3], val = f[4];
        switch (cmd)
        {
            case 0x20: Reset(); break;
            case 0x11: case 0x12: case 0x15: case 0x17: case 0x22: values[Key(cmd)] = (byte)sub; break;
            case 0x19: Array.Copy(f, 3, blc, 0, 6); break;
            case 0x48: Array.Copy(f, 3, tec, 0, 6); break;
            default:
                if (cmd == 0x10 && sub == 1) Array.Copy(f, 4, text, 0, 12);
                else if (cmd == 0x1D && sub == 0x15) values[Key(cmd, sub, val)] = f[5];
                else if (cmd == 0x1F && sub == 1) values[Key(cmd, sub)] = (byte)(f[5] / 16);
                else values[Key(cmd, sub)] = (byte)val;
                break;
        }
    }

    // Data bytes 4..15 of the reply to a read of page p (protocol.md section 3).
    static byte[] Page(int p)
    {
        switch (p)
        {
            case 0: return text;
            case 1: return new[] { Get(0x22), Get(0x10, 3), Get(0x1B), Get(0x11), Get(0x1F, 1), Get(0x15), Get(0x1A, 2), Get(0x1A, 1) };
            case 2: return blc.Concat(new[] { (byte)0, Get(0x1B, 1), Get(0x1B, 3), Get(0x1B, 2), Get(0x1F), Get(0x10) }).ToArray();
            case 3: return new[] { Get(0x12), Get(0x18), (byte)0, Get(0x1A), Get(0x1C), Get(0x1D, 4), Get(0x1D, 5), Get(0x1D, 6), Get(0x1D, 0), Get(0x1D, 1), Get(0x1D, 2), Get(0x1D, 3) };
            case 4: return new[] { Get(0x17), Get(0x1D, 7), Get(0x1D, 9) };
            case 5: return new[] { Get(0x47), (byte)(tec.All(r => r == 0xFF) ? 1 : 0), Get(0x47, 2) }.Concat(tec).Concat(new[] { Get(0x47, 3), Get(0x1D, 0x14) }).ToArray();
            case 6: return new[] { Get(0x1D, 0x15, 1), Get(0x1D, 0x15, 2), Get(0x1D, 0x16), Get(0x1D, 0x17) };
            default: return new byte[0];
        }
    }

    static byte[] Reply(int page)
    {
        var r = new byte[19];
        r[0] = 0x02; r[1] = 0x31; r[2] = 0x45; r[3] = (byte)page;
        Page(page).CopyTo(r, 4);
        r[16] = 0x03;
        int crc = Crc(r);
        r[17] = (byte)(crc >> 8); r[18] = (byte)crc;
        return r;
    }

    static int Main(string[] args)
    {
        Reset();
        using (var line = new FileStream(args[0], FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
        using (var reply = new FileStream(args[0], FileMode.Open, FileAccess.Write, FileShare.ReadWrite))
        {
            var f = new byte[19];
            int n = 0, b;
            while ((b = line.ReadByte()) >= 0)
            {
                if (n == 0 && b == 0x05) { Print("05 ENQ"); continue; }
                if (n == 0 && b != 0x02) continue;  // the LF after each frame
                f[n++] = (byte)b;
                if (n < 19) continue;
                n = 0;
                bool ok = Crc(f) == (f[17] << 8 | f[18]);
                Print(BitConverter.ToString(f).Replace('-', ' ') + (ok ? " CRC ok" : " CRC bad"));
                if (!ok) continue;
                if (f[1] == 0x31 && f[2] == 0x45)
                {
                    reply.Write(Reply(f[3]), 0, 19);
                    reply.Flush();
                }
                else Keep(f);
            }
        }
        return 0;
    }

    static void Print(string s)
    {
        Console.WriteLine(s);
        Console.Out.Flush();
    }
}
