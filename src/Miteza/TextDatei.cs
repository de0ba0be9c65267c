/*
 * Small text file helpers that read a whole file or one 1-based line, overwrite or append a whole
 * file, and insert or replace a single line. Reads use Encoding.Default, while writers opened by
 * path use StreamWriter's default UTF-8, and every method opens and closes the file within the
 * call. ReadFile, WriteFile, Append and ReadLine swallow all exceptions and return an empty string
 * or do nothing. WriteLine lets read and write errors reach its caller.
 */
using System;
using System.Text;
using System.IO;
using System.Windows.Forms;

namespace Miteza
{
  public class TextDatei
  {
    public string ReadFile(string sFilename)
    {

      // Stays empty when the file is missing or reading fails, so an empty file and an error look
      // the same.
      string _return = "";
      if (File.Exists(sFilename))
      {
        try
        {
          // Datei zum lesen öffnen
          StreamReader reader = new StreamReader(sFilename, System.Text.Encoding.Default);
          _return = reader.ReadToEnd();

          // Datei schließen
          reader.Close();
        }
        catch (Exception ex) { }
      }
      return _return;

    } //Method ReadFile()
    //-----------------------------------------------------------------------------

    public void WriteFile(string sFilename, string sLines)
    {
      try
      {
        // Replaces any existing content and creates the file if it is missing.
        StreamWriter writer = new StreamWriter(sFilename);
        writer.Write(sLines);
        writer.Close();
      }
      catch (Exception ex) { }
    } //Method WriteFile()
    //-----------------------------------------------------------------------------



    public void Append(string sFilename, string sLines)
    {
      try
      {
        // true appends at the end and creates a missing file; no line break is added.
        StreamWriter writer = new StreamWriter(sFilename, true);
        writer.Write(sLines);
        writer.Close();
      }
      catch (Exception ex) { }
    } //Method Append()
    //-----------------------------------------------------------------------------

    public string ReadLine(string sFilename, int iLine)
    {

      string _return = "";
      float linecounter = 0;

      if (File.Exists(sFilename))
      {
        try
        {
          // Datei zum lesen öffnen
          StreamReader reader = new StreamReader(sFilename, System.Text.Encoding.Default);

          while (!reader.EndOfStream && linecounter < iLine)
          {
              linecounter++;
              _return = reader.ReadLine();
          }

          // Datei schließen
          reader.Close();

          // A file shorter than iLine gives an empty string; an iLine of 0 or less skips the loop
          // and also returns empty.
          if (linecounter < iLine)
              _return = "";
        }
        catch (Exception ex) { }
      }
     
      return _return;
    } //Method ReadLine()
    //-----------------------------------------------------------------------------


    public void WriteLine(string sFilename, int iLine, string sLines, bool bReplace)
    {

      // A missing file is treated as empty text.
      string _text = "";
      // Listing CRLF first keeps it one break; output is always joined with CRLF, so files with
      // only CR or only LF come back with CRLF.
      string[] delim = { "\r\n", "\r", "\n" };

      if (File.Exists(sFilename))
      {
        try
        {
          // Datei zum lesen öffnen
          StreamReader reader = new StreamReader(sFilename, System.Text.Encoding.Default);
          _text = reader.ReadToEnd();

          // Datei schließen
          reader.Close();
        }
        catch (Exception ex) { throw; }
      }

      string[] _arText = _text.Split(delim, StringSplitOptions.None);

      // iLine is 1-based and must be at least 1; 0 would index before the array.
      if (_arText.Length >= iLine)
      {
        if (!bReplace)
        {
          // Insert mode puts the new text above the old line, which moves down by one.
          _arText[iLine - 1] = sLines + "\r\n" + _arText[iLine - 1];
        }
        else
        {
          _arText[iLine - 1] = sLines;
        }

        _text = "";
        for (int i = 0; i < _arText.Length - 1; i++)
        {
          _text = _text + _arText[i] + "\r\n";
        }
        _text = _text + _arText[_arText.Length - 1];

      }
      else
      {
        // Adds one CRLF per missing line so sLines lands on iLine. Example: a missing file splits
        // into one empty part, and iLine 3 writes "\r\n\r\n" + sLines.
        for (int i = 0; i < iLine - _arText.Length; i++)
        {
          _text = _text + "\r\n";
        }
        _text = _text + sLines;
      }


      // Overwrites the whole file, and a write error reaches the caller.
      StreamWriter writer = new StreamWriter(sFilename);
      writer.Write(_text);
      writer.Close();
    } //Method WriteLine()
    //-----------------------------------------------------------------------------
  }
}
