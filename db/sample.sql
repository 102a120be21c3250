-- A small company to try the screen on: two branches, three locations (one cancelled),
-- three items and their stock movements.
INSERT IGNORE INTO branch VALUES (1,'MAIN'),(2,'EAST');
INSERT IGNORE INTO icloca VALUES (1,1,'STORE',0),(1,2,'SHOP',0),(2,1,'DEPOT',0),(1,3,'OLD STORE',1);
INSERT IGNORE INTO icitembrands VALUES ('ACME','Acme Tools'),('ZEN','Zenith');
INSERT IGNORE INTO icitems VALUES ('HAM01','Claw Hammer','ACME','PCS',NULL),('SAW01','Hand Saw','ACME','PCS',NULL),('DRL01','Cordless Drill','ZEN','BOX',NULL);
DELETE FROM ictran;
INSERT INTO ictran (brancode,locacode,itemcode,vochtype,vochdate,qty,qtydsp,costrate,costamnt,drcrsign,iscancel,stcktran) VALUES
 (1,1,'HAM01','PUR','2026-01-05',100,0,15,1500,1,0,1),
 (1,2,'HAM01','SLS','2026-02-01',20,15,15,300,-1,0,1),
 (1,1,'SAW01','PUR','2026-01-10',10,0,40,400,1,0,1),
 (1,1,'SAW01','SLS','2026-03-01',10,10,40,400,-1,0,1),
 (2,1,'DRL01','PUR','2026-02-15',5,0,120,600,1,0,1),
 (2,1,'DRL01','CSL','2026-04-01',2,2,120,240,-1,0,1);
