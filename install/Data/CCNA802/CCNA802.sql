-- Sample edition with router labs (ccna_802_labs.qcs beside it). No xxxPRE / xxxSIM
-- categories: the pretest takes half and the simulated exam all of Qc_Perc_Of_Questions
-- from each category. Built onto ExamSchema.sql.

INSERT INTO Qe_Exam VALUES ('Sample Routing and Switching', 'S9-802', '1.0', 20, 70, 0, 0);

INSERT INTO Qe_Category VALUES
  (1, 'Network Fundamentals', 4),
  (2, 'Routing Essentials', 4);

INSERT INTO Qe_Chapters VALUES
  (1, 11, 'LAN Switching'),
  (1, 12, 'IP Addressing'),
  (2, 13, 'Static Routing'),
  (2, 14, 'Router Configuration');

INSERT INTO Qe_QuestionsHead VALUES
  (101, 1, 11, 1, 0, 'Which device forwards frames by MAC address?', 0,
   'A switch learns MAC addresses and forwards frames at layer 2.'),
  (102, 1, 11, 1, 0, 'Which two statements describe a VLAN? (Choose two.)', 0,
   'A VLAN is one broadcast domain and can span several switches.'),
  (103, 1, 12, 3, 0, 'Type the network address of host 192.168.10.77/24.', 0,
   'Zeroing the host bits of 192.168.10.77/24 gives 192.168.10.0.'),
  (104, 1, 12, 1, 0, 'Which prefix length gives the mask 255.255.255.252?', 0,
   '255.255.255.252 has 30 one bits.'),
  (105, 2, 13, 1, 0, 'Which command sets a default static route?', 0,
   'ip route 0.0.0.0 0.0.0.0 followed by the next hop sets the default route.'),
  (106, 2, 13, 3, 0, 'Type the administrative distance of a static route.', 0,
   'Static routes have an administrative distance of 1.'),
  (107, 2, 14, 4, 1, 'Put the router boot steps in order.', 0,
   'POST runs first, the bootstrap loads the IOS, then the configuration is loaded.'),
  (108, 2, 0, 1, 0, 'Which mode does the prompt Router(config)# show?', 0,
   'The (config) prompt marks global configuration mode.');

INSERT INTO Qe_AnswerChoice VALUES
  (101, 1, 'Hub', 0), (101, 2, 'Switch', 1), (101, 3, 'Router', 0), (101, 4, 'Repeater', 0),
  (102, 1, 'It is a single broadcast domain.', 1), (102, 2, 'It needs a router per port.', 0),
  (102, 3, 'It can span several switches.', 1), (102, 4, 'It joins collision domains into one.', 0),
  (104, 1, '/24', 0), (104, 2, '/28', 0), (104, 3, '/30', 1), (104, 4, '/32', 0),
  (105, 1, 'ip route 0.0.0.0 0.0.0.0 10.0.0.1', 1), (105, 2, 'ip default 10.0.0.1', 0),
  (105, 3, 'route add default 10.0.0.1', 0),
  (108, 1, 'User EXEC', 0), (108, 2, 'Privileged EXEC', 0), (108, 3, 'Global configuration', 1);

INSERT INTO Qe_AnswerFill_Essay VALUES (103, '192.168.10.0'), (106, '1|one');

INSERT INTO Qe_OrderedList VALUES
  (107, 'Load the configuration', 3), (107, 'Run POST', 1), (107, 'Load the IOS', 2);
INSERT INTO Qe_OrderedListCorrectAnswer VALUES (107, 1), (107, 2), (107, 3);

INSERT INTO Qe_Rules VALUES (1, 'Q', 4), (2, 'Q', 4), (0, 'S', 20);

INSERT INTO Qe_UserLinks VALUES (1, 'Study Guide Website', '#http://www.example.org/routing');
