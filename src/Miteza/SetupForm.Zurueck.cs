/*
 * Drives backward navigation and text entry in the setup form, which shows one panel at a time.
 * The back handler tests the panels in a fixed order, and the first visible one decides the step:
 * it either closes the form with Cancel, when MainForm.setup_parameter holds that panel's value,
 * or hides the panel, shows its parent and resets save_panel_name or bits of
 * selekt_maske_pr_ablauf. textBox_GotFocus records the last focused TextBox or ComboBox, and
 * button_eingabe_Click later edits exactly that control through one shared EingabeForm. Both the
 * input handler and tabSetup_SelectedIndexChanged choose the default limit data when
 * save_panel_name names panel_system_setup2, and the current limit data otherwise.
 */
using System;
using System.IO.Ports;
using System.Collections.Generic;
using System.Text;
using System.Windows.Forms;
using System.Data.SqlServerCe;
using System.Resources;

namespace Miteza
{
 public partial class SetupForm : Form
  {
    #region Methods...          
    //--------------------------------------------------------------------------
    private void button_back_Click(object sender, EventArgs e)
    {
     // Each branch of this else-if chain handles one panel, so if two panels were visible at once
     // only the first one in this order would be handled. Branches that end in return skip the
     // SetRfidReturn and SetButtonBackInfo calls at the end of the method.
     if(panel_setup_auswahl.Visible)
        SetReturnStellung(DialogResult.Cancel);  
     else if(tabSetup.Visible)
        {
         // With setup_parameter 1 or 6, leaving the tab setup closes the whole form with Cancel
         // instead of going back to another panel.
         if(MainForm.setup_parameter==1 || MainForm.setup_parameter==6)
            SetReturnStellung(DialogResult.Cancel);
         else
            { 
             // save_panel_name holds the name of the panel that opened the tab setup. panel_ger
             // and panel_pr_ablauf are restored and return early. panel_system_setup2 is shown
             // again, and any other name, including null, falls back to the selection panel.
             tabSetup.Visible=false;
             /* eigenes Panel zurücksetzen */
             if(save_panel_name==panel_ger.Name)
                {
                 panel_ger.Visible = true;
              	 save_panel_name=null;                
                 return;
                }
             else if(save_panel_name==panel_pr_ablauf.Name)
                {   
                 panel_pr_ablauf.Visible = true;
                 save_panel_name = null;              
                 return;
	            }
             else
                {
                 if(save_panel_name!=panel_system_setup2.Name)
                   {
                    this.Text=Program.Texte.GetString("setup_frm_auswahl_str");
                    panel_setup_auswahl.Visible=true;
                   }
                 else
                   {
                    this.Text=Program.Texte.GetString("setup_frm_system2_str");                  
                    panel_system_setup2.Visible=true;
                   }  
                }
            }
        }
     else if(panel_new_pr_ablauf.Visible)
        {
         // alte Grenzwerte wieder herstellen     
         MainForm.myDaten.SetGwDat(MainForm.save_gwdat);      
         // SetGwDat puts the saved limits back into the data store and SetGrenzWerte puts them
         // back into the controls, so leaving the new-sequence panel discards the limit edits.
         SetGrenzWerte(MainForm.save_gwdat);
         this.Text=Program.Texte.GetString("setup_frm_system2_str");
         panel_new_pr_ablauf.Visible=false;
         panel_sk_auswahl.Visible=true;
         /* Selektionsbit fuer Abfrage zuruecksetzen */ 
         selekt_maske_pr_ablauf &=0xFFFFFFFFFF1FFFFF;
         // The AND above keeps every bit of selekt_maske_pr_ablauf except bits 21, 22 and 23: the
         // sixth hex digit from the right is 1, binary 0001, so only bit 20 of that nibble
         // survives.
         SetButtonBackInfo();
        } 
     else if(panel_pr_ablauf.Visible)
        {
         // setup_parameter 2 cancels the form. Any other value steps back to panel_new_pr_ablauf.
         if(MainForm.setup_parameter==2)
            SetReturnStellung(DialogResult.Cancel);
         else
            {
             panel_pr_ablauf.Visible=false;
             panel_new_pr_ablauf.Visible=true;
            }
         // copy_vorgang is cleared on both paths, whether the form closes or only the panel
         // changes.
         copy_vorgang=false;
        }      
     else if(panel_kalibr.Visible)
        {
         // setup_parameter 4 cancels the form from the calibration panel. Otherwise the selection
         // panel is shown.
         if(MainForm.setup_parameter==4)
            SetReturnStellung(DialogResult.Cancel);
         else
            {
             panel_kalibr.Visible=false;
             this.Text=Program.Texte.GetString("setup_frm_auswahl_str");
             panel_setup_auswahl.Visible=true;
            } 
        }       
     /* Geraetedaten (idR nur Geraetedaten veraendert) */  
     else if(panel_system_setup1.Visible)
        {
         // setup_parameter 3 cancels the form. Otherwise the selection panel is shown and the
         // remembered panel name is dropped.
         if(MainForm.setup_parameter==3 )
            SetReturnStellung(DialogResult.Cancel);
         else
            { 
             panel_system_setup1.Visible=false;
             this.Text=Program.Texte.GetString("setup_frm_auswahl_str");
             panel_setup_auswahl.Visible=true;
             save_panel_name = null;
            }
        } 
        /* EGM-Daten (irgend etwas veraendert) */  
     else if(panel_system_setup2.Visible)
        {         
         // There is no setup_parameter check here, so Back from this panel always returns to the
         // selection panel.
         panel_system_setup2.Visible=false;
         this.Text=Program.Texte.GetString("setup_frm_auswahl_str");
         panel_setup_auswahl.Visible=true;
         save_panel_name = null;
        }       
     else if(panel_sys_daten.Visible)
        {
         // panel_sys_daten and panel_rs232 both return to panel_system_setup1 and leave
         // save_panel_name unchanged.
         panel_sys_daten.Visible=false;
         this.Text=Program.Texte.GetString("setup_frm_system1_str");            
         panel_system_setup1.Visible = true;
        }
     /* EGM-Daten (Messwert) */                
     else if(panel_pruefer.Visible)
        {
         // panel_pruefer returns to panel_system_setup2 and clears the remembered panel name.
         panel_pruefer.Visible=false;  
         this.Text=Program.Texte.GetString("setup_frm_system2_str");                  
         panel_system_setup2.Visible=true;
         save_panel_name = null;
        }
     /* Geraetedaten (Messwert) */                
     else if(panel_rs232.Visible)
        {
         panel_rs232.Visible=false;  
         this.Text=Program.Texte.GetString("setup_frm_system1_str");   
         panel_system_setup1.Visible=true;
        }    
     else if(panel_db_setup.Visible)
        {
         // A visible date picker marks a sub-view of the database panel. The first Back restores
         // the buttons, hides the date controls and returns. Only a second Back cancels the form
         // (setup_parameter 5) or goes back to the selection panel.
         if(dateTimePicker_datum_messwert.Visible)
            {
             button_messwert_anzeige.Visible=true;                  
             button_new_datenbank.Visible=true;                  
             button_new_kunde.Visible=true;                  
             button_new_geraet.Visible=true;                  
             label_pruef_datum.Visible=false;                  
             comboBox_pruef_datum.Visible=false;                  
             label_datum_messwert.Visible=false;                  
             dateTimePicker_datum_messwert.Visible=false;                  
             checkBox_alle_anzeigen.Visible=false;                  
             return;
            } 
         else if(MainForm.setup_parameter==5)
            SetReturnStellung(DialogResult.Cancel);         
         else
            {
             panel_db_setup.Visible=false;
             this.Text=Program.Texte.GetString("setup_frm_auswahl_str");
             panel_setup_auswahl.Visible=true;
            }
        }  
     else if(panel_kunde.Visible)
        {
         // The customer and database panels both return to the database selection view and skip
         // the common calls at the end.
         SetGrundstellungPanelDBAuswahl();                         
         return;
        }
     else if(panel_datenbank.Visible)
        {
         SetGrundstellungPanelDBAuswahl();                       
         return;
        }
     else if(panel_ger.Visible)
        {
         // When the flag button_neues_geraet is set, Back leads to panel_sk_auswahl and removes an
         // ident number that was entered but never stored. When it is clear, the database
         // selection view is restored.
         if(button_neues_geraet)
           {
            panel_ger.Visible = false;
            panel_sk_auswahl.Visible=true;
            /* Selektionsbit fuer Abfrage zuruecksetzen */ 
            selekt_maske_pr_ablauf &=0xFFFFFFFFFF1FFFFF;
            try
               {
                // A result of 0 is treated as "no stored device for akt_ident_nr", and only then
                // is the number removed from the combo box. Any exception from the lookup is
                // swallowed, so navigation still goes on.
                if(MainForm.myMitezaDB.DBFindBenn700Geraete_ID(akt_ident_nr)==0)
                  {   
                   /* wenn das gerade angelegte Geraet noch nicht besteht, dann loschen */
                   if(comboBox_ident_nr.Items.Contains(akt_ident_nr))
                     {          
                      comboBox_ident_nr.Items.Remove(akt_ident_nr);
                      // The handler is detached while SelectedIndex is reset, so
                      // comboBox_ident_nr_SelectedIndexChanged does not run for this automatic
                      // reselection, and it is attached again afterwards. If the list becomes
                      // empty, no index is set.
                      comboBox_ident_nr.SelectedIndexChanged-= 
                                              new System.EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                      if(comboBox_ident_nr.Items.Count>0)
                         comboBox_ident_nr.SelectedIndex = 0;
                      comboBox_ident_nr.SelectedIndexChanged+= 
                                              new System.EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                     }     
                  }
               }
            catch
               {}
            SetButtonBackInfo();
           }  
         else       
            {
             SetGrundstellungPanelDBAuswahl();
             return;
            }
        }
     else if(panel_sk_auswahl.Visible)
        {
         panel_sk_auswahl.Visible=false;
         panel_vde_auswahl.Visible=true;
         /* Selektionsbit fuer Abfrage zuruecksetzen */ 
         selekt_maske_pr_ablauf &=0xFFFFFFFFFCFFFFFF;
         // The AND above clears bits 24 and 25: the seventh hex digit from the right is C, binary
         // 1100. The same unsaved ident cleanup follows.
         try
            {
             if(MainForm.myMitezaDB.DBFindBenn700Geraete_ID(akt_ident_nr)==0)
                {   
                 /* wenn das gerade angelegte Geraet noch nicht besteht, dann loschen */
                 if(comboBox_ident_nr.Items.Contains(akt_ident_nr))
                   {          
                    comboBox_ident_nr.Items.Remove(akt_ident_nr);
                      comboBox_ident_nr.SelectedIndexChanged-= 
                                         new System.EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                    if(comboBox_ident_nr.Items.Count>0)
                       comboBox_ident_nr.SelectedIndex = 0;
                      comboBox_ident_nr.SelectedIndexChanged+= 
                                              new System.EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                   }     
                }
            }
         catch
            {}  
        }
     else if(panel_vde_auswahl.Visible)
        {
         try
            {
             if(MainForm.myMitezaDB.DBFindBenn700Geraete_ID(akt_ident_nr)==0)
                {   
                 /* wenn das gerade angelegte Geraet noch nicht besteht, dann loschen */
                 if(comboBox_ident_nr.Items.Contains(akt_ident_nr))
                   {          
                    comboBox_ident_nr.Items.Remove(akt_ident_nr);
                      comboBox_ident_nr.SelectedIndexChanged-= 
                                         new System.EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                    if(comboBox_ident_nr.Items.Count>0)
                       comboBox_ident_nr.SelectedIndex = 0;
                      comboBox_ident_nr.SelectedIndexChanged+= 
                                              new System.EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                  }     
               }
           }
            catch
           {}
         // After the cleanup, button_neuer_pr_ablauf decides whether Back returns to
         // panel_system_setup2 or to the database selection view. Both paths return early.
         if(button_neuer_pr_ablauf==true)
            {
             panel_vde_auswahl.Visible=false;
             panel_system_setup2.Visible=true;
             return;
            }
         else
            {
             SetGrundstellungPanelDBAuswahl();  
             return;
            }
        }
     else if(panel_hersteller_dat.Visible)
        {  
         // The manufacturer data panel returns to panel_system_setup2 and keeps save_panel_name.
         panel_hersteller_dat.Visible=false;
         this.Text=Program.Texte.GetString("setup_frm_system2_str");   
         panel_system_setup2.Visible=true;
        }    
     // This point is reached by every branch that does not return early, including the ones that
     // cancel the form through SetReturnStellung.
     MainForm.myRfid.SetRfidReturn();
     SetButtonBackInfo();      
    }

    //--------------------------------------------------------------------------
    private void button_eingabe_Click(object sender, EventArgs e)
    {
     // These are the controls recorded by textBox_GotFocus. The EingabeForm is created only once
     // and reused through MainForm.egFrm.
     TextBox textBox=textBoxObj; 
     ComboBox comboBox=comboBoxObj; 
     if(MainForm.egFrm==null)
       MainForm.egFrm= new EingabeForm();
       
     // eing_text is cleared first, so it stays empty when the dialog is cancelled or no control is
     // recorded.
     eing_text="";
     // If no control was focused before, only an information message is shown.
     if(textBox!=null  || comboBox!=null)
       { 
        if(textBox!=null)
           {
            // The text box's current text, MaxLength and PasswordChar are passed on, so the input
            // form edits under the same limits. Mode 'N' applies to every text box while tabSetup,
            // panel_kalibr or panel_sys_daten is visible, and to the listed device fields. Mode
            // 'n' applies to the ident field on panel_ger, and 'A' to everything else. The two
            // float arguments are always zero in this handler.
            MainForm.egFrm.PutInputText(textBoxObj.Text,textBoxObj.MaxLength,textBoxObj.PasswordChar);
            /* Wenn Messwertfelder einen Eintrag bekommen */                
            if(tabSetup.Visible ||  panel_kalibr.Visible || panel_sys_daten.Visible ||
      	                     				   textBox!=null && (textBox.Name== textBox_ger_pruefintervall.Name   ||
      	                     				   		      		  textBox.Name== textBox_ger_pnenn.Name        ||
                                           					      textBoxObj.Name == textBox_ger_leit_laenge.Name  ||
                                           			              textBoxObj.Name == textBox_ger_leit_quersch.Name ||
                                                                  textBoxObj.Name == textBox_ger_anz_leiter.Name   ||
                                                                  textBoxObj.Name == textBox_ger_u_ausg.Name))
         	   MainForm.egFrm.SetInputForm('N', 0f,0f);  
            else if(panel_ger.Visible && textBoxObj.Name ==textBox_ger_ident_nr.Name)
         	   MainForm.egFrm.SetInputForm('n', 0f,0f);  
            else
       	       MainForm.egFrm.SetInputForm('A', 0f,0f);       
           } 
        else if(comboBox!=null)
           {
            // The three device combo boxes are limited to 50 characters and all other combo boxes
            // to 500. The password character is '\0' in both cases.
            if(comboBox.Name == comboBox_ger_abteilung.Name ||             
               comboBox.Name == comboBox_ger_hersteller.Name ||          
               comboBox.Name == comboBox_ger_bezeichnung.Name)                       
                    MainForm.egFrm.PutInputText(comboBox.Text,50,'\0');  // max. 50 Zeichen  GERAET_HERSTELLER->nvarchar(50)
            else                        
                    MainForm.egFrm.PutInputText(comboBox.Text,500,'\0'); // max. 500 Zeichen  
                    
            // The ident combo box gets the same 'n' mode as the ident text box.
            if(comboBox.Name == comboBox_ident_nr.Name)
                    MainForm.egFrm.SetInputForm('n', 0f,0f);           
            else
                    MainForm.egFrm.SetInputForm('A', 0f,0f);       
           }
        else
            MainForm.egFrm.SetInputForm('A', 0f,0f);       
          
        // Results are applied only on OK. On cancel the control keeps its text, but focus is still
        // set back below.
        if(MainForm.egFrm.ShowDialog()==DialogResult.OK)
           { 
            if(textBox!=null)
              { 
               eing_text=MainForm.egFrm.GetInputText;
               textBox.Text=MainForm.egFrm.GetInputText;
               // Adding the text length moves the caret to the end of the newly inserted text.
               textBox.SelectionStart +=textBox.Text.Length;
	       // While the tab setup is open, the edited value is read back from the current tab into
	       // the default data (arguments 2, true) or into the current limits (arguments 1, false),
	       // using the same panel-name test as tabSetup_SelectedIndexChanged.
	       if(tabSetup.Visible) 
	           if(save_panel_name==panel_system_setup2.Name)         
                      GetTabSetupValue(tabSetup.SelectedIndex, MainForm.myDaten.CopyDefaultGwDat(),2,true);
                   else
                      GetTabSetupValue(tabSetup.SelectedIndex, MainForm.myDaten.GetGwDat(),1,false);
              }
            else if(comboBox!=null)
              {
               comboBox_eing_text=MainForm.egFrm.GetInputText; 
               if(comboBox.Name == comboBox_ger_bezeichnung.Name || 
                 		     			  comboBox.Name == comboBox_ger_hersteller.Name ||
                 		      			  comboBox.Name == comboBox_ger_abteilung.Name)
                 {                
                  // A new device name, manufacturer or department is added to the list only once,
                  // and then the static db_neu_eingelesen flags of PrueflingsAuswahl and AutoForm
                  // are set. Other combo boxes get the new entry without touching these flags.
                  if(!comboBox.Items.Contains(MainForm.egFrm.GetInputText))
                    {               
                     comboBox.Items.Add(MainForm.egFrm.GetInputText);
                     PrueflingsAuswahl.db_neu_eingelesen=true;
                     AutoForm.db_neu_eingelesen=true;
                    }
                 }
               else if(!comboBox.Items.Contains(MainForm.egFrm.GetInputText)) 
                  comboBox.Items.Add(MainForm.egFrm.GetInputText); 
               comboBox.Text=MainForm.egFrm.GetInputText;
               
               if(comboBox.Name == comboBox_ident_nr.Name)
                 {        
                  // akt_ident_nr is the value that the back handler later removes from
                  // comboBox_ident_nr when no device with this number is stored.
                  akt_ident_nr=MainForm.egFrm.GetInputText;
                  SetIdentNr(MainForm.egFrm.GetInputText);
                 }           
               else if(comboBox.Name == comboBox_kunde.Name)
                 {  	                          
        	          // The customer and database handlers are called directly, so the state that
        	          // depends on them follows the text that was just entered.
        	          comboBox.Focus();
                     /* Eintrag im Hauptfenster entsprechend setzen */
                     comboBox_Kunde_SelectedIndexChanged(this,e); 
                 } 
               else if(comboBox.Name == comboBox_datenbank.Name)
                     comboBox_datenbank_SelectedIndexChanged(this,e);               
               // Because comboBox is set to null here, the focus step below gives focus back to a
               // combo box only when the dialog was not confirmed.
               comboBox=null;
              }
           }
        if(textBox!=null)
           textBox.Focus();           
        else if(comboBox!=null)
           comboBox.Focus();
       }
     else
         MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_2"),Program.Texte.GetString("msg_str_caption_3"),
    							  MessageBoxButtons.OK,MessageBoxIcon.Information,MessageBoxDefaultButton.Button1);		
    }

    //--------------------------------------------------------------------------
    private void textBox_GotFocus(object sender, EventArgs e)
    { 
    /* merken, in welchem TextBox man die Taste gedrueckt hat */
     if(sender is TextBox)
       { 
        // Only one of textBoxObj and comboBoxObj stays set, because the type check makes the cast
        // result non-null and the other field is cleared. key_eing_str is reset only when a
        // ComboBox gains focus.
        if((textBoxObj=(TextBox) sender)!=null)        
          comboBoxObj=null;  
       }
     else if(sender is ComboBox) 
       { 
        if((comboBoxObj=(ComboBox) sender)!=null) 
          textBoxObj=null;     
        key_eing_str="";
       }
    }

    //--------------------------------------------------------------------------
    private void button_datei_Click(object sender, EventArgs e)
    {
      // The dialog opens at the drive root. FilterIndex is one-based, so 2 preselects the "All
      // files" entry.
      OpenFileDialog theDialog = new OpenFileDialog();

      theDialog.InitialDirectory = "c:\\";
      theDialog.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*";
      theDialog.FilterIndex = 2;
      theDialog.ShowDialog();
    }

    //--------------------------------------------------------------------------
    private void tabSetup_SelectedIndexChanged(object sender, EventArgs e)
    {
     // On each tab change, the controls of the newly selected tab are filled from the default
     // limit data when the tab setup was opened from panel_system_setup2, and from the current
     // limit data otherwise.
     GwDat gwdat;
     /* system setup formular */
     if(save_panel_name==panel_system_setup2.Name)
        {
         gwdat =MainForm.myDaten.CopyDefaultGwDat();
         /* Daten ins richtige Tab-Setup setzen */
         SetTabSetupValue(tabSetup.SelectedIndex, gwdat);
        }
     else
        {
         gwdat =MainForm.myDaten.GetGwDat();
         /* Daten ins richtige Tab-Setup setzen */
         SetTabSetupValue(tabSetup.SelectedIndex, gwdat);
        }   
    }
    #endregion
  }
}
