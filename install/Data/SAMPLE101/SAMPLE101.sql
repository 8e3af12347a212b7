-- Sample edition (product ID starts with "S"): two ordinary categories, a pretest category
-- (xxxPRE) and a simulated-exam category (xxxSIM). Built onto ExamSchema.sql.

INSERT INTO Qe_Exam VALUES ('Sample Networking Essentials', 'S9-101', '1.0', 30, 70, 0, 0);

INSERT INTO Qe_Category VALUES
  (1, 'Network Fundamentals', 4),
  (2, 'Network Security', 4),
  (3, 'xxxPRE|Pretest Assessment', 0),
  (4, 'xxxSIM|Simulated Exam 1', 0);

INSERT INTO Qe_Chapters VALUES
  (1, 1, 'The OSI Model'),
  (1, 2, 'IP Addressing'),
  (2, 3, 'Firewalls'),
  (2, 4, 'Authentication');

INSERT INTO Qe_QuestionsHead VALUES
  (1, 1, 1, 1, 0, 'Which OSI layer is responsible for routing packets between networks?', 0,
   'The Network layer (layer 3) chooses paths between networks; routers work at this layer.'),
  (2, 1, 1, 4, 1, 'Put the steps of the TCP three-way handshake in order.', 0,
   'The client sends SYN, the server answers SYN-ACK, and the client confirms with ACK.'),
  (3, 1, 1, 4, 2, 'Place each item under the OSI layer it belongs to.', 0,
   'Switches and MAC addresses belong to layer 2; routers and IP addresses to layer 3.'),
  (4, 1, 2, 3, 0, 'Type the dotted-decimal subnet mask of a /24 network.', 0,
   'A /24 prefix sets the first 24 bits: 255.255.255.0.'),
  (5, 1, 2, 1, 0, 'Refer to the scenario. Which two addresses are private addresses? (Choose two.)', 1,
   'RFC 1918 reserves 10.0.0.0/8, 172.16.0.0/12 and 192.168.0.0/16 for private use.'),
  (6, 2, 3, 4, 3, 'Match each protocol to its default port.', 0,
   'SSH uses 22, DNS uses 53 and HTTP uses 80.'),
  (7, 2, 4, 2, 0, 'Explain the difference between authentication and authorization.', 0,
   'Authentication proves who you are; authorization decides what you may do.'),
  (8, 2, 0, 1, 0, 'Which device permits or denies traffic according to a rule set?', 0,
   'A firewall filters traffic by rules.'),
  (9, 3, 1, 1, 0, 'How many layers does the OSI model have?', 0,
   'Physical, Data Link, Network, Transport, Session, Presentation and Application: seven.'),
  (10, 3, 2, 1, 0, 'Which protocol finds the MAC address that belongs to an IP address?', 0,
   'ARP resolves IPv4 addresses to MAC addresses.'),
  (11, 3, 3, 3, 0, 'Which TCP port does HTTPS use by default?', 0,
   'HTTPS listens on TCP port 443.'),
  (12, 4, 2, 1, 0, 'How many usable host addresses does a /30 network have?', 0,
   'A /30 has four addresses; less network and broadcast leaves two.'),
  (13, 4, 3, 1, 0, 'Which two protocols encrypt their traffic? (Choose two.)', 0,
   'SSH and HTTPS encrypt; Telnet and FTP send clear text.'),
  (14, 4, 4, 1, 0, 'Which of these is "something you have"?', 0,
   'A smart card is a possession factor; a password is knowledge, a fingerprint inherence.');

INSERT INTO Qe_AnswerChoice VALUES
  (1, 1, 'Physical', 0), (1, 2, 'Data Link', 0), (1, 3, 'Network', 1), (1, 4, 'Transport', 0),
  (5, 1, '10.1.1.1', 1), (5, 2, '172.16.5.4', 1), (5, 3, '8.8.8.8', 0), (5, 4, '200.1.1.1', 0),
  (8, 1, 'Hub', 0), (8, 2, 'Firewall', 1), (8, 3, 'Repeater', 0),
  (9, 1, 'Five', 0), (9, 2, 'Seven', 1), (9, 3, 'Four', 0), (9, 4, 'Nine', 0),
  (10, 1, 'DNS', 0), (10, 2, 'DHCP', 0), (10, 3, 'ARP', 1), (10, 4, 'ICMP', 0),
  (12, 1, 'One', 0), (12, 2, 'Two', 1), (12, 3, 'Four', 0), (12, 4, 'Six', 0),
  (13, 1, 'SSH', 1), (13, 2, 'Telnet', 0), (13, 3, 'HTTPS', 1), (13, 4, 'FTP', 0),
  (14, 1, 'A password', 0), (14, 2, 'A smart card', 1), (14, 3, 'A fingerprint', 0);

INSERT INTO Qe_AnswerFill_Essay VALUES
  (4, '255.255.255.0'),
  (7, 'Authentication verifies the identity of a user; authorization grants that user rights to resources.'),
  (11, '443|TCP 443');

INSERT INTO Qe_OrderedList VALUES (2, 'ACK', 3), (2, 'SYN', 1), (2, 'SYN-ACK', 2);
INSERT INTO Qe_OrderedListCorrectAnswer VALUES (2, 1), (2, 2), (2, 3);

INSERT INTO Qe_TreeQuestion VALUES
  (3, 1, 'OSI Layers', 'Layer 2 - Data Link'),
  (3, 2, 'OSI Layers', 'Layer 3 - Network');
INSERT INTO Qe_TreeAnswer VALUES
  (3, 1, 'Switch'), (3, 1, 'MAC address'), (3, 2, 'Router'), (3, 2, 'IP address'), (3, 0, 'HTTP');

-- The quiz places and grades select-and-place like a tree, so question 6 is in the tree tables too.
INSERT INTO Qe_TreeQuestion VALUES (6, 1, 'Default ports', 'SSH'), (6, 2, 'Default ports', 'DNS'), (6, 3, 'Default ports', 'HTTP');
INSERT INTO Qe_TreeAnswer VALUES (6, 1, '22'), (6, 2, '53'), (6, 3, '80'), (6, 0, '25');

INSERT INTO Qe_SelectAndPlaceLeftPane VALUES (6, 'SSH', '22'), (6, 'DNS', '53'), (6, 'HTTP', '80');
INSERT INTO Qe_SelectAndPlaceRightPane VALUES (6, 1, '22'), (6, 2, '25'), (6, 3, '53'), (6, 4, '80');

INSERT INTO Qe_ScenarioContent VALUES (1, 'scenario1.htm');

INSERT INTO Qe_Rules VALUES (1, 'Q', 2), (2, 'Q', 2), (0, 'S', 30);

INSERT INTO Qe_UserLinks VALUES
  (1, 'Study Guide Website', '#http://www.example.org/study-guide'),
  (2, 'Addressing Scenario', '/Data/SAMPLE101/Scenario/scenario1.htm');
