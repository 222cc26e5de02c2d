// Stand-in for the OPOS electronic journal control object and its device. Its medium is a plain
// text file of documents, each opened by a line "DOC NNNN YYYY-MM-DD" (number and date) and followed
// by its printed lines: ElectronicJournal.txt beside this file, or the file that the environment
// variable STANDIN_EJ_MEDIUM names. Markers are "DDMMYY" for a day and "NNNNDDMMYY" for a document.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;

namespace OposDevices
{
    [Guid("ccb90272-b81e-11d2-ab74-0040054c3719")]
    public class ElectronicJournal : OposDevice, OposElectronicJournal_CCO.IOPOSElectronicJournal
    {
        private readonly string medium = Environment.GetEnvironmentVariable("STANDIN_EJ_MEDIUM") ?? Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ElectronicJournal.txt");

        public ElectronicJournal() : base("electronic journal")
        {
        }

        public bool AutoDisable { get; set; }
        /// <summary>
        /// DataCount is always 0 in this stub, while the OPOS control reports how many data events
        /// are queued.
        /// </summary>
        public int DataCount { get { return 0; } }
        public bool DataEventEnabled { get; set; }
        public bool CapAddMarker { get { return false; } }
        public bool CapErasableMedium { get { return false; } }
        public bool CapInitializeMedium { get { return false; } }
        public bool CapMediumIsAvailable { get { return true; } }
        public bool CapPrintContent { get { return true; } }
        public bool CapPrintContentFile { get { return false; } }
        public bool CapRetrieveCurrentMarker { get { return false; } }
        public bool CapRetrieveMarker { get { return false; } }
        public bool CapRetrieveMarkerByDateTime { get { return true; } }
        public bool CapRetrieveMarkersDateTime { get { return false; } }
        public int CapStation { get { return 0; } }
        public bool CapStorageEnabled { get { return false; } }
        public bool CapSuspendPrintContent { get { return false; } }
        public bool CapSuspendQueryContent { get { return false; } }
        public bool CapWaterMark { get { return false; } }
        /// <summary>
        /// MediumFreeSpace is fixed at 0 here, whereas the OPOS control reports the free space left
        /// on the medium.
        /// </summary>
        public decimal MediumFreeSpace { get { return 0; } }
        public string MediumID { get { return Path.GetFileName(medium); } }
        public bool MediumIsAvailable { get { return File.Exists(medium); } }
        public decimal MediumSize { get { return MediumIsAvailable ? new FileInfo(medium).Length : 0; } }
        public int Station { get; set; }
        public bool StorageEnabled { get; set; }
        public bool Suspended { get { return false; } }
        public bool WaterMark { get; set; }

        public void SOData(int status)
        {
            Raise("DataEvent", status);
        }

        public int AddMarker(string marker) { return Result(Illegal); }
        public int CancelPrintContent() { return Result(Illegal); }
        public int CancelQueryContent() { return Result(Illegal); }
        public int ClearInput() { return Result(Illegal); }
        public int EraseMedium() { return Result(Illegal); }
        public int InitializeMedium(string mediumID) { return Result(Illegal); }
        public int PrintContentFile(string fileName) { return Result(Illegal); }
        public int ResumePrintContent() { return Result(Illegal); }
        public int ResumeQueryContent() { return Result(Illegal); }
        public int SuspendPrintContent() { return Result(Illegal); }
        public int SuspendQueryContent() { return Result(Illegal); }

        public int RetrieveCurrentMarker(int markerType, out string pMarker)
        {
            pMarker = "";
            return Result(Illegal);
        }

        public int RetrieveMarker(int markerType, int sessionNumber, int documentNumber, out string pMarker)
        {
            pMarker = "";
            return Result(Illegal);
        }

        /// <summary>The marker of the document numbered on that day, else of the day's first (type 1) or last (type 2) one.</summary>
        public int RetrieveMarkerByDateTime(int markerType, string dateTime, string markerNumber, out string pMarker)
        {
            pMarker = "";
            int rc = Result(Ready());
            if (rc != Success) return rc;
            string day = dateTime.Substring(6, 2) + dateTime.Substring(4, 2) + dateTime.Substring(2, 2);
            List<Document> documents = Read().FindAll(d => d.Marker.EndsWith(day) && (markerNumber.Length == 0 || d.Marker == markerNumber + day));
            if (documents.Count == 0 || (markerNumber.Length == 0 && markerType != 1 && markerType != 2)) return Result(Illegal);
            pMarker = documents[markerType == 2 ? documents.Count - 1 : 0].Marker;
            return Success;
        }

        /// <summary>Prints the documents from one marker to the other on standard output.</summary>
        public int PrintContent(string fromMarker, string toMarker)
        {
            List<Document> documents;
            int rc = Content(fromMarker, toMarker, out documents);
            if (rc == Success) documents.ForEach(d => d.Lines.ForEach(Print));
            return rc;
        }

        /// <summary>Writes the documents from one marker to the other to the named file.</summary>
        public int QueryContent(string fileName, string fromMarker, string toMarker)
        {
            List<Document> documents;
            int rc = Content(fromMarker, toMarker, out documents);
            if (rc == Success) File.WriteAllLines(fileName, documents.ConvertAll(d => string.Join(Environment.NewLine, d.Lines)));
            return rc;
        }

        private class Document
        {
            public string Marker;
            public List<string> Lines = new List<string>();
        }

        /// <summary>The medium's documents, each with its marker "NNNNDDMMYY".</summary>
        private List<Document> Read()
        {
            var documents = new List<Document>();
            foreach (string line in File.ReadAllLines(medium))
            {
                if (line.StartsWith("DOC "))
                {
                    string date = line.Substring(9);
                    documents.Add(new Document { Marker = line.Substring(4, 4) + date.Substring(8, 2) + date.Substring(5, 2) + date.Substring(2, 2) });
                }
                documents[documents.Count - 1].Lines.Add(line);
            }
            return documents;
        }

        /// <summary>The documents from the first one a marker names to the last one the other names.</summary>
        private int Content(string fromMarker, string toMarker, out List<Document> documents)
        {
            documents = null;
            int rc = Result(Ready());
            if (rc != Success) return rc;
            List<Document> all = Read();
            int from = all.FindIndex(d => Names(fromMarker, d));
            int to = all.FindLastIndex(d => Names(toMarker, d));
            if (from < 0 || to < from) return Result(Illegal);
            documents = all.GetRange(from, to - from + 1);
            return Success;
        }

        private static bool Names(string marker, Document document)
        {
            return marker.Length == 6 ? document.Marker.EndsWith(marker) : document.Marker == marker;
        }

        public int RetrieveMarkersDateTime(string marker, out string pDateTime)
        {
            pDateTime = "";
            return Result(Illegal);
        }
    }
}
