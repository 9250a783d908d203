// Stand-in for the DynamicTwain scanner ActiveX control and the scanner behind it, for machines
// where AxHost hosts no ActiveX (AxDynamicTwain creates it from the application settings). It is
// no TWAIN driver: in file transfer mode each AcquireImage "scans" one white page, numbered by the
// pages scanned so far, into the file and format set by SetFileXferInfo, then raises
// OnPostTransfer. Only the members that the program calls are served.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using DYNAMICTWAINCTRLLib;

namespace ScannerStub
{
    public class DynamicTwainStub : RealProxy
    {
        private enumTW_TRANSFERMODE transferMode = enumTW_TRANSFERMODE.TWSX_NATIVE;
        private string fileName;
        private enumTW_FILEFORMAT fileFormat;
        private int pages;
        private readonly Dictionary<string, Delegate> handlers = new Dictionary<string, Delegate>();

        public DynamicTwainStub() : base(typeof(DynamicTwain))
        {
        }

        public override IMessage Invoke(IMessage msg)
        {
            IMethodCallMessage call = (IMethodCallMessage)msg;
            string name = call.MethodName;
            object result = null;
            if (name.StartsWith("add_"))
            {
                string evt = name.Substring(4);
                Delegate current;
                handlers.TryGetValue(evt, out current);
                handlers[evt] = Delegate.Combine(current, (Delegate)call.Args[0]);
            }
            else if (name == "set_TransferMode")
                transferMode = (enumTW_TRANSFERMODE)call.Args[0];
            else if (name == "SetFileXferInfo")
            {
                fileName = (string)call.Args[0];
                fileFormat = (enumTW_FILEFORMAT)call.Args[1];
                result = true;
            }
            else if (name == "AcquireImage")
                result = AcquireImage();
            else
                return new ReturnMessage(new NotSupportedException(name), call);
            return new ReturnMessage(result, null, 0, call.LogicalCallContext, call);
        }

        private bool AcquireImage()
        {
            ImageFormat format;
            switch (fileFormat)
            {
                case enumTW_FILEFORMAT.TWFF_JFIF: format = ImageFormat.Jpeg; break;
                case enumTW_FILEFORMAT.TWFF_BMP: format = ImageFormat.Bmp; break;
                case enumTW_FILEFORMAT.TWFF_PNG: format = ImageFormat.Png; break;
                case enumTW_FILEFORMAT.TWFF_TIFF: format = ImageFormat.Tiff; break;
                default: return false;
            }
            if (transferMode != enumTW_TRANSFERMODE.TWSX_FILE || fileName == null)
                return false;
            pages++;
            using (Bitmap page = new Bitmap(850, 1100))
            using (Graphics g = Graphics.FromImage(page))
            using (Font font = new Font(FontFamily.GenericSansSerif, 48))
            {
                g.Clear(Color.White);
                g.DrawString(pages.ToString(), font, Brushes.Black, 380, 500);
                page.Save(fileName, format);
            }
            Delegate posted;
            if (handlers.TryGetValue("OnPostTransfer", out posted) && posted != null)
                posted.DynamicInvoke();
            return true;
        }
    }
}
