-- Router labs (ccna_802_labs.qcs). Steps run by CommandIndex from 1. CommandOutput "-" writes
-- nothing; NextPrompt "DONE" ends the lab. HasSpecialKey 1 would make CommandInput a key code.
-- LabDesc starts with the lab number: frmMain reads it from the first two characters.

CREATE TABLE tblCCNALabs (
  LID INTEGER PRIMARY KEY,
  LabDesc TEXT
);

CREATE TABLE tblCommandOutput (
  LID INTEGER,
  CommandIndex INTEGER,
  CommandInput TEXT,
  CommandOutput TEXT,
  NextPrompt TEXT,
  HasSpecialKey INTEGER DEFAULT 0,
  Completed INTEGER DEFAULT 0
);

INSERT INTO tblCCNALabs VALUES (1, '1 - Set the host name'), (2, '2 - Address an interface');

INSERT INTO tblCommandOutput VALUES
  (1, 1, 'enable', '-', 'Router1#', 0, 0),
  (1, 2, 'configure terminal', 'Enter configuration commands, one per line.  End with CNTL/Z.' || char(13, 10), 'Router1(config)#', 0, 0),
  (1, 3, 'hostname R1', '-', 'R1(config)#', 0, 0),
  (1, 4, 'end', '%SYS-5-CONFIG_I: Configured from console by console' || char(13, 10), 'DONE', 0, 1),
  (2, 1, 'enable', '-', 'Router1#', 0, 0),
  (2, 2, 'configure terminal', 'Enter configuration commands, one per line.  End with CNTL/Z.' || char(13, 10), 'Router1(config)#', 0, 0),
  (2, 3, 'interface fastethernet 0/0', '-', 'Router1(config-if)#', 0, 0),
  (2, 4, 'ip address 192.168.1.1 255.255.255.0', '-', 'Router1(config-if)#', 0, 0),
  (2, 5, 'no shutdown', '%LINK-3-UPDOWN: Interface FastEthernet0/0, changed state to up' || char(13, 10), 'DONE', 0, 1);
