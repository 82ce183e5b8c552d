// Stand-in for the videoDownloader COM component behind videoDownloaderLib.link, which cannot be
// had here (no COM under Mono). Compiled into videoDownloaderLib. It downloads over plain HTTP on a
// worker thread and raises the component's events; it unlocks nothing and keeps the licence key
// and account settings only as given.
namespace videoDownloaderLib
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Net;
    using System.Text.RegularExpressions;
    using System.Threading;

    public class videoDownloader : link
    {
        private readonly Dictionary<string, bool> cancelled = new Dictionary<string, bool>();
        private int[] licenceKey;
        private string[] account;

        public event _IlinkEvents_onLinkRetrievedEventHandler onLinkRetrieved;
        public event _IlinkEvents_progressDownloadEventHandler progressDownload;
        public event _IlinkEvents_endDownloadEventHandler endDownload;

        public void setLicenceKey(int key1, int key2, int key3, int key4)
        {
            licenceKey = new[] { key1, key2, key3, key4 };
        }

        public void setAccountSettings(string website, string login, string password)
        {
            account = new[] { website, login, password };
        }

        public void downloadFile(string url, string outFile, ref string uid)
        {
            string id = Guid.NewGuid().ToString("N");
            uid = id;
            lock (cancelled) cancelled[id] = false;
            new Thread(() => Download(id, url, outFile)) { IsBackground = true }.Start();
        }

        public void cancelDownload(string uid)
        {
            lock (cancelled) if (uid != null && cancelled.ContainsKey(uid)) cancelled[uid] = true;
        }

        public void cancelALL()
        {
            lock (cancelled) foreach (string id in new List<string>(cancelled.Keys)) cancelled[id] = true;
        }

        public void getVideoLinkAsync(string Address)
        {
            new Thread(() =>
            {
                string page;
                try
                {
                    using (var client = new WebClient()) page = client.DownloadString(Address);
                }
                catch (Exception)
                {
                    onLinkRetrieved?.Invoke(0, Address, string.Empty, string.Empty);
                    return;
                }
                Match title = Regex.Match(page, "<title>(.*?)</title>", RegexOptions.IgnoreCase | RegexOptions.Singleline);
                Match media = Regex.Match(page, "(?:href|src)\\s*=\\s*[\"']([^\"']+\\.(?:flv|mp4|mp3|m4a))[\"']", RegexOptions.IgnoreCase);
                if (!media.Success)
                {
                    onLinkRetrieved?.Invoke(0, Address, string.Empty, string.Empty);
                    return;
                }
                string link = new Uri(new Uri(Address), media.Groups[1].Value).ToString();
                onLinkRetrieved?.Invoke(1, Address, title.Success ? WebUtility.HtmlDecode(title.Groups[1].Value.Trim()) : string.Empty, link);
            }) { IsBackground = true }.Start();
        }

        private bool IsCancelled(string uid)
        {
            lock (cancelled) return cancelled[uid];
        }

        private void Download(string uid, string url, string outFile)
        {
            int status = 0;
            DateTime start = DateTime.Now;
            try
            {
                var request = (HttpWebRequest)WebRequest.Create(url);
                using (var response = (HttpWebResponse)request.GetResponse())
                using (Stream input = response.GetResponseStream())
                using (var output = new FileStream(outFile, FileMode.Create, FileAccess.Write))
                {
                    double total = response.ContentLength >= 0 ? response.ContentLength : int.MaxValue;
                    double done = 0;
                    var buffer = new byte[65536];
                    int read;
                    while ((read = input.Read(buffer, 0, buffer.Length)) > 0)
                    {
                        if (IsCancelled(uid))
                        {
                            status = 2;
                            break;
                        }
                        output.Write(buffer, 0, read);
                        done += read;
                        double seconds = Math.Max((DateTime.Now - start).TotalSeconds, 0.001);
                        double kbps = done / 1024 / seconds;
                        int percent = total == int.MaxValue ? 0 : (int)(done * 100 / Math.Max(total, 1));
                        int remaining = total == int.MaxValue ? -1 : (int)((total - done) / 1024 / Math.Max(kbps, 0.001));
                        progressDownload?.Invoke(uid, url, string.Empty, total, done, percent, kbps, (int)seconds, remaining);
                    }
                }
            }
            catch (Exception)
            {
                status = 1;
            }
            lock (cancelled) cancelled.Remove(uid);
            endDownload?.Invoke(uid, url, status);
        }
    }
}
